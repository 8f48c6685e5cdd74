Option Strict On
Option Explicit On
Imports System
Imports System.IO
Imports System.Convert
Imports System.drawing


Public Class frmName

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    '      '*****************************
    '      '  THE NAME IMPORT SCREEN
    '      '*****************************

    'DIM STATEMENTS FOR VARIABLES
    Dim KennelRec() As Kennels


    'USE A STRUCTURE TO STORE THE INFORMATION
    Private Structure Kennels
        Dim Name As String
    End Structure

    'PRESSING THE OK BUTTON WILL OPEN THE MAIN SCREEN...frmMain
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click


        'IF THE USER HASN'T ENTERED A NAME IN EITHER TEXTBOXES OR COMBOBOXES
        'A MSGBOX WILL ALERT TO ENTER A NAME
        If txtName.Text = "" And cboName.Text = "" Then
            ' BECAUSE OF "AND", TEXT IN EITHER CONTROL PASSES THIS CHECK, EVEN IF THAT CONTROL IS
            ' HIDDEN.
            MsgBox("Your Kennel must have a name", MsgBoxStyle.Information, "Kennel Tracker Help")
            txtName.Focus()
            Exit Sub
        End If

        'IF THE NAME ENTERED IS TO LONG THEN A MSGBOX WILL APEAR ALERTING 
        'THE CLIENT TO LIMIT THE NAME TO 40 OR LESS CARACTERS
        If Me.txtName.Text.Length > 40 Then
            MsgBox("Please limit your Kennel name to 40 Characters or less", MsgBoxStyle.Information, "Kennel Tracker Help")
            txtName.Focus()
            Exit Sub
        End If


        'DEPENDING IF THE KENNELS USES A TEXTBOX OR COMBOBOX TO INPUT
        'THEIR NAME THIS IF STATEMENT USES THE CURRENT INPUT CLIENT NAME 
        'TO BE USED IN THE PROGRAM
        Dim KName As String

        If txtName.Visible Then
            KName = Me.txtName.Text
        Else
            If cboName.Visible Then
                KName = Me.cboName.Text
            End If
        End If

        'IF A NEW CLIENT NAME WAS TYPED IN THE TEXTBOX THIS IF STATEMENT 
        'GETS TRIGERED AND SAVES THE NEW CLIENT NAME TO NEW.TXT
        If txtName.Visible And txtName.Text <> Nothing Then
            ' ONLY A NAME TYPED IN THE SHOWN TEXTBOX IS SAVED. APPEND MODE KEEPS EARLIER
            ' LINES. EACH RECORD IS THE NAME, THEN "|", THEN A LINE BREAK, E.G. "OAK RUN|".
            Dim Writer As New IO.StreamWriter(Application.StartupPath & "\New.txt", True)
            Writer.Write(txtName.Text)
            Writer.Write("|")
            Writer.WriteLine()
            ' CLOSE BEFORE SHOWING FRMMAIN SO THE LINE IS FLUSHED TO DISK.
            Writer.Close()
            Me.Hide()
            Dim frmMain As New frmMain()
            frmMain.pstrName = KName
            frmMain.ShowDialog()

        ElseIf cboName.Text <> Nothing Then
            Me.Hide()
            Dim frmMain As New frmMain()
            frmMain.pstrName = KName
            frmMain.ShowDialog()

        End If


    End Sub


    'WHEN THE SCREEN IS LOADED AND IF THE CLIENT HAS NOT ENTERED A NAME 
    'SHOW THE TEXTBOX ELSE PRESUME THE NEXT FRM IS NEEDED AND LAUNCH IT
    Private Sub frmName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        'WHEN FRMNAMES LOADS THE FIRST TIME IT CREATES THE TEXT FILE NEW.TXT. 
        'IF APPLICATION IS CLOSED AND RELAUNCHED THE NEW.TXT IS READ AGAIN AND
        'IF THEIR NAME HAS BEEN ENTERED IT RUNS frmMain SCREEN. IF THE KENNELNAME
        'HAS YET TO BE RECORDED THIS SCREEN IS SHOWN AGAIN.
        Dim Writer As New IO.StreamWriter(Application.StartupPath & "\New.txt", True)
        ' OPENING IN APPEND MODE CREATES AN EMPTY NEW.TXT IF IT IS MISSING, SO THE STREAMREADER
        ' BELOW DOES NOT THROW ON FIRST RUN.
        Writer.Close()

        'THE READER NEXT USES THE NEW.TXT TO SEE IF THE CLIENT NAME EXISTS
        Dim KennelNames() As String
        Dim Seperator() As Char = {System.Convert.ToChar("|")}

        Dim Scan As New StreamReader(Application.StartupPath & "\New.txt")
        ' ONLY THE FIRST LINE DECIDES. READLINE GIVES NOTHING WHEN THE FILE IS EMPTY.
        Dim FirstLine As String = Scan.ReadLine()
        Scan.Close()

        ' IN VB AN EMPTY STRING EQUALS NOTHING, SO A BLANK FIRST LINE ALSO SHOWS THE TEXTBOX.
        If FirstLine = Nothing Then
            Me.txtName.Visible = True
            Me.cboName.Visible = False
        Else
            ' SHOWDIALOG BLOCKS UNTIL FRMMAIN CLOSES.
            KennelNames = FirstLine.Split(Seperator)
            Me.Hide()
            Dim frmMain As New frmMain()
            frmMain.pstrName = KennelNames(0)
            frmMain.ShowDialog()

        End If

    End Sub


    'WHEN CLICKED THE BUTTONTEXT WILL CHANGE AND THE CONTROLS WILL CHANGABLY
    'BETWEEN THE TEXTBOX AND COMBOBOX
    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click

        ' THE BUTTON TEXT IS THE MODE FLAG. THESE TEXTS AND THE DESIGNER'S MUST MATCH EXACTLY.
        If Me.btnUser.Text = "I am a new user" Then
            Me.btnUser.Text = "I am not a new user"
            Me.txtName.Visible = True
            Me.cboName.Visible = False
        Else
            Me.btnUser.Text = "I am a new user"
            Me.cboName.Visible = True
            Me.txtName.Visible = False
        End If
    End Sub


End Class
