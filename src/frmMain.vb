Option Strict On
Option Explicit On 

Imports System.IO
Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Declarations section 
    Friend pstrName As String
    Private TextFont As Font
    Private MainBackColor As Color
    Private MainForeColor As Color
    Private TipStatus As Boolean = True
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'Closes the program
        Me.Close()
    End Sub
    Private Sub mnuFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFont.Click
        'Selects the font to be used throughout the program
        If fntMain.ShowDialog() <> DialogResult.OK Then Exit Sub 'Display selection menu; Cancel changes nothing
        'Check to make sure that the font selected isn't too big
        If fntMain.Font.SizeInPoints <= 11.0 Then
            'If it is small enough, apply it to every control on the form
            TextFont = fntMain.Font
            Dim ctlIt As Control
            For Each ctlIt In Me.Controls
                ctlIt.Font = TextFont
            Next ctlIt
        Else
            'Else dispaly an error message
            MessageBox.Show("That font is too big to be used" & Environment.NewLine & "Please select another font")
        End If
    End Sub
    Private Sub mnuBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBackColor.Click
        'Selects the color of the background
        If clrBackMain.ShowDialog() <> DialogResult.OK Then Exit Sub 'Display selection menu; Cancel changes nothing
        MainBackColor = clrBackMain.Color 'Set Maincolor variable
        Dim ctlIt As Control
        For Each ctlIt In Me.Controls 'For every control on the form
            ctlIt.BackColor = MainBackColor 'Change its background color
        Next ctlIt
        Me.BackColor = MainBackColor 'End by setting the form's backcolor
    End Sub
    Private Sub mnuForeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuForeColor.Click
        'Selects the text color
        If clrForeMain.ShowDialog() <> DialogResult.OK Then Exit Sub 'Display color selection; Cancel changes nothing
        MainForeColor = clrForeMain.Color 'Set Maincolor variable
        Dim ctlIt As Control
        For Each ctlIt In Me.Controls 'For every control on the form
            ctlIt.ForeColor = MainForeColor 'Set its forecolor
        Next ctlIt
        Me.ForeColor = MainForeColor 'Lastly, alter the form
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        'Closes the program
        Me.Close()
    End Sub
    Private Sub mnuTips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTips.Click
        'Turns the tooltips on or off
        If mnuTips.Checked = True Then  'If the tips are on,
            mnuTips.Checked = False     'Turn them off
            TipMain.Active = False
            ' TipStatus follows the menu check so it can be saved; keep the check, TipMain and
            ' TipStatus in step.
            TipStatus = False           'set tipstatus accordingly
        Else                            'Else, if the tips are off
            mnuTips.Checked = True      'Turn them on
            TipMain.Active = True
            TipStatus = True            'Set tipstatus
        End If
    End Sub
    Private Sub mnuDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDefaults.Click
        'Resets all options to the default settings
        'First ask the user if they are positive
        Dim Answer As System.Windows.Forms.DialogResult
        Answer = MessageBox.Show("Are you sure you want to reset all your custimizations?", _
        "Kennel Tracker Help", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Answer = DialogResult.Yes Then 'If they select yes
            'Set the fonts, colors and tooltips to the default 
            'which is the same as the beginning state
            TextFont = Nothing
            ' Color.Empty lets each control take its colour from the form again, and a Nothing
            ' font returns it to the form's font.
            MainBackColor = New Color()
            MainForeColor = New Color()
            TipStatus = True
            mnuTips.Checked = True
            TipMain.Active = True
            Dim ctlIt As Control
            For Each ctlIt In Me.Controls
                ctlIt.ForeColor = MainForeColor
                ctlIt.BackColor = MainBackColor
                ctlIt.Font = TextFont
            Next ctlIt
            Me.ForeColor = MainForeColor
            Me.BackColor = MainBackColor
        Else
            Exit Sub
        End If
        ' Overwriting with nothing empties the file, so the next start-up loads no settings.
        Dim File As New System.IO.StreamWriter(Application.StartupPath & "\Settings.txt", False)
        File.Close()
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblDate.Text = Now.ToString 'display current time
        lblKennelName.Text = pstrName 'display the kennel's name
        ' Opening in append mode creates an empty file if none exists, so the reader below can
        ' open it, and existing settings are kept.
        Dim File As New System.IO.StreamWriter(Application.StartupPath & "\Settings.txt", True)
        File.Close()
        'Now load in the settings from the save file
        Dim SplitChar() As Char = {Convert.ToChar("|")}
        Dim strEnter() As String
        Dim File2 As New System.IO.StreamReader(Application.StartupPath & "\Settings.txt")
        Dim List As String
        List = File2.ReadLine
        ' In VB a String compared with Nothing is treated as "", so both end of file and a blank
        ' line stop the read. If there are several lines, the last one wins.
        Do While List <> Nothing
            ' Each line holds back colour, fore colour and tooltip flag separated by "|". The
            ' trailing "|" written on save makes a fourth, empty field, which is ignored. Example:
            ' "-16777216|-1|False|".
            strEnter = List.Split(SplitChar)
            ' A line with fewer than three fields, or a colour that isn't a number, throws here.
            MainBackColor = Color.FromArgb(Convert.ToInt32(strEnter(0)))
            MainForeColor = Color.FromArgb(Convert.ToInt32(strEnter(1)))
            If strEnter(2) = "True" Then
                TipStatus = True
                mnuTips.Checked = True
                TipMain.Active = True
            Else
                TipStatus = False
                mnuTips.Checked = False
                TipMain.Active = False
            End If
            List = File2.ReadLine
        Loop
        File2.Close()
        ' Color.Empty is saved as 0, so 0 means the colour was never customised and the system
        ' colours stay.
        If MainBackColor.ToArgb <> 0 Then
            Me.BackColor = MainBackColor
            Dim ctlIt As Control
            For Each ctlIt In Me.Controls
                ctlIt.BackColor = MainBackColor
            Next ctlIt
        End If
        If MainForeColor.ToArgb <> 0 Then
            Me.ForeColor = MainForeColor
            Dim ctlIt As Control
            For Each ctlIt In Me.Controls
                ctlIt.ForeColor = MainForeColor
            Next ctlIt
        End If
    End Sub
    ''' <summary>
    ''' With a 500 ms interval the shown seconds are never more than half a second behind.
    ''' </summary>
    Private Sub tmrMain_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMain.Tick
        lblDate.Text = Now.ToString 'Updates the time
        lblDate.Refresh() 'Redraws the time
    End Sub
    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        'Saves the current settings to the Save File
        Dim File As New System.IO.StreamWriter(Application.StartupPath & "\Settings.txt")
        ' Only the colours and tooltip state are saved; the font lasts for this session only.
        File.Write(MainBackColor.ToArgb)
        File.Write("|")
        File.Write(MainForeColor.ToArgb)
        File.Write("|")
        ' A Boolean is written as "True" or "False", which is the text the load compares against.
        File.Write(TipStatus)
        File.Write("|")
        File.Close()
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click, mnuNew.Click
        'Asks for the dog's name and adds it to the save file
        Dim DogName As String = InputBox("What is your dog's name?", "Kennel Tracker")
        If DogName <> "" Then 'An empty answer or Cancel keeps nothing
            Dim File As New System.IO.StreamWriter(Application.StartupPath & "\Dogs.txt", True)
            File.Write(DogName)
            File.Write("|")
            File.WriteLine()
            File.Close()
        End If
    End Sub
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click, mnuView.Click
        'Shows the names of all the dogs in the save file
        Dim File As New System.IO.StreamWriter(Application.StartupPath & "\Dogs.txt", True)
        File.Close()
        Dim SplitChar() As Char = {Convert.ToChar("|")}
        Dim Dogs As String = ""
        Dim File2 As New System.IO.StreamReader(Application.StartupPath & "\Dogs.txt")
        Dim List As String = File2.ReadLine
        Do While List <> Nothing 'Each line holds one name followed by "|"
            Dogs = Dogs & List.Split(SplitChar)(0) & Environment.NewLine
            List = File2.ReadLine
        Loop
        File2.Close()
        If Dogs = "" Then Dogs = "There are no dogs in your kennel yet"
        MessageBox.Show(Dogs, "Kennel Tracker")
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        'Says what the program is
        MessageBox.Show("Kennel Tracker keeps the names of the dogs in your kennel", "About Kennel Tracker")
    End Sub
    Private Sub frmMain_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' This ends the whole application, including any other open form.
        End 'Close the program
    End Sub
End Class
