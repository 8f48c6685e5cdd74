' frmMain is shown, not shown modally, and disposed, not closed: closing it ends the process.
Public Class MainScreenTests
    Inherits KeptFiles

    ''' <summary>
    ''' Checks the form, then only its direct children; controls nested inside a container are not
    ''' visited.
    ''' </summary>
    Private Sub AssertEveryControl(screen As frmMain, check As Action(Of Control))
        check(screen)
        For Each ctl As Control In screen.Controls
            check(ctl)
        Next
    End Sub

    <Fact>
    Public Sub Clock_ShowsTheTimeAndKeepsItCurrent()
        ' The label is blanked first, so the parse only passes if the form's own clock rewrote it
        ' while messages were pumped for a second.
        Using screen = Shown(Of frmMain)()
            screen.lblDate.Text = ""
            Dim until = Now.AddSeconds(1)
            Do While Now < until
                Application.DoEvents()
            Loop
            ' The shown time must fall within two seconds before the deadline: with until at
            ' 10:00:01, any time from 09:59:59 to 10:00:01 passes.
            Assert.InRange(Date.Parse(screen.lblDate.Text), until.AddSeconds(-2), until)
        End Using
    End Sub

    <Fact>
    Public Sub Font_UpTo11ptIsAppliedAndABiggerOneRefusedAndCancelKeepsIt()
        ' The font dialog is answered OK except where Cancel is given; 11 pt is applied, 12 pt
        ' brings an error box instead.
        Using screen = Shown(Of frmMain)()
            screen.fntMain.Font = New Font(FontFamily.GenericSansSerif, 11)
            Answer(AddressOf screen.mnuFont.PerformClick)
            screen.fntMain.Font = New Font(FontFamily.GenericSansSerif, 12)
            Dim shown = Answer(AddressOf screen.mnuFont.PerformClick)
            Assert.Contains(shown, Function(s) s.Contains("That font is too big to be used"))
            screen.fntMain.Font = New Font(FontFamily.GenericSansSerif, 8)
            ' Single proves that cancelling opens only the font dialog and no error box, and the
            ' loop shows that the 11 pt font survives both the refusal and the cancel.
            Assert.Single(Answer(AddressOf screen.mnuFont.PerformClick, result:=DialogResult.Cancel))
            For Each ctl As Control In screen.Controls
                Assert.Equal(11, ctl.Font.SizeInPoints)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub BackColor_PaintsTheScreenAndEveryControlAndCancelKeepsIt()
        Using screen = Shown(Of frmMain)()
            screen.clrBackMain.Color = Color.Teal
            Answer(AddressOf screen.mnuBackColor.PerformClick)
            screen.clrBackMain.Color = Color.Black
            ' Black is picked but cancelled, so every control must still carry Teal.
            Answer(AddressOf screen.mnuBackColor.PerformClick, result:=DialogResult.Cancel)
            AssertEveryControl(screen, Sub(ctl) Assert.Equal(Color.Teal.ToArgb, ctl.BackColor.ToArgb))
        End Using
    End Sub

    <Fact>
    Public Sub ForeColor_PaintsTheTextOfTheScreenAndEveryControlAndCancelKeepsIt()
        Using screen = Shown(Of frmMain)()
            screen.clrForeMain.Color = Color.Maroon
            Answer(AddressOf screen.mnuForeColor.PerformClick)
            screen.clrForeMain.Color = Color.Black
            Answer(AddressOf screen.mnuForeColor.PerformClick, result:=DialogResult.Cancel)
            ' The same rule as the back colour holds for the fore colour: Maroon is kept and the
            ' cancelled Black is dropped.
            AssertEveryControl(screen, Sub(ctl) Assert.Equal(Color.Maroon.ToArgb, ctl.ForeColor.ToArgb))
        End Using
    End Sub

    <Fact>
    Public Sub Tooltips_TurnOffAndOnWithTheCheckMark()
        ' The check mark starts on, so the first click turns it and TipMain off together, and the
        ' second turns both back on.
        Using screen = Shown(Of frmMain)()
            screen.mnuTips.PerformClick()
            Assert.False(screen.mnuTips.Checked)
            Assert.False(screen.TipMain.Active)
            screen.mnuTips.PerformClick()
            Assert.True(screen.mnuTips.Checked)
            Assert.True(screen.TipMain.Active)
        End Using
    End Sub

    <Fact>
    Public Sub SaveSettings_AreLoadedByTheNextMainScreen()
        Using screen = Shown(Of frmMain)()
            screen.clrBackMain.Color = Color.Teal
            Answer(AddressOf screen.mnuBackColor.PerformClick)
            screen.mnuTips.PerformClick()
            screen.mnuSettings.PerformClick()
        End Using
        ' The settings line holds the back colour's ARGB, then 0, then the tips flag, each
        ' followed by a bar; a second frmMain then reads this file when it starts.
        Assert.Equal(Color.Teal.ToArgb & "|0|False|", File.ReadAllText(Kept("Settings.txt")))
        Using screen = Shown(Of frmMain)()
            AssertEveryControl(screen, Sub(ctl) Assert.Equal(Color.Teal.ToArgb, ctl.BackColor.ToArgb))
            Assert.False(screen.mnuTips.Checked)
            Assert.False(screen.TipMain.Active)
        End Using
    End Sub

    <Fact>
    Public Sub Defaults_NoKeepsEverythingYesResetsAndEmptiesSettings()
        ' Settings are written before the form starts, so the form loads Teal; answering No must
        ' then leave both the colour and the file as they were.
        File.WriteAllText(Kept("Settings.txt"), Color.Teal.ToArgb & "|0|False|")
        Using screen = Shown(Of frmMain)()
            Answer(AddressOf screen.mnuDefaults.PerformClick, result:=DialogResult.No)
            Assert.Equal(Color.Teal.ToArgb, screen.BackColor.ToArgb)
            Assert.NotEqual("", File.ReadAllText(Kept("Settings.txt")))
            Answer(AddressOf screen.mnuDefaults.PerformClick, result:=DialogResult.Yes)
            ' Yes puts every control back to the system control colour and turns tooltips back on,
            ' and the file still exists but is empty afterwards.
            AssertEveryControl(screen, Sub(ctl) Assert.Equal(SystemColors.Control.ToArgb, ctl.BackColor.ToArgb))
            Assert.True(screen.mnuTips.Checked)
            Assert.True(screen.TipMain.Active)
        End Using
        Assert.Equal("", File.ReadAllText(Kept("Settings.txt")))
    End Sub

    <Fact>
    Public Sub Dogs_NewDogKeepsEachNamedDogAndViewDogsShowsThem()
        Using screen = Shown(Of frmMain)()
            ' With no Dogs.txt, View shows exactly one box that mentions there are no dogs.
            Assert.Contains("no dogs", Answer(AddressOf screen.btnView.PerformClick).Single())
            Answer(AddressOf screen.btnNew.PerformClick, typed:="Rex")
            ' An empty typed name adds no line, so only Rex and Bella are kept, one per line with
            ' a trailing bar, whichever of the button or the menu added them.
            Answer(AddressOf screen.mnuNew.PerformClick, typed:="")
            Answer(AddressOf screen.mnuNew.PerformClick, typed:="Bella")
            Assert.Equal({"Rex|", "Bella|"}, File.ReadAllLines(Kept("Dogs.txt")))
            Dim shown = Answer(AddressOf screen.mnuView.PerformClick).Single()
            ' View lists the kept names one per line, in the order they were added.
            Assert.Contains("Rex" & Environment.NewLine & "Bella", shown)
        End Using
    End Sub

    <Fact>
    Public Sub About_SaysWhatTheProgramIs()
        Using screen = Shown(Of frmMain)()
            Assert.Contains("Kennel Tracker keeps", Answer(AddressOf screen.mnuAbout.PerformClick).Single())
        End Using
    End Sub
End Class
