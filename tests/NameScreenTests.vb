''' <summary>
''' Checks frmName on its own, starting from no kept files: it asks for the kennel name in the text
''' box and hides the combo box. An empty name or one over forty characters makes Enter show one
''' help message box, keeps the form visible and saves no name. The user button swaps which name box
''' is visible and flips its own caption on each click.
''' </summary>
Public Class NameScreenTests
    Inherits KeptFiles

    <Fact>
    Public Sub FirstStart_AsksForTheNameInTheTextBox()
        Using screen = Shown(Of frmName)()
            Assert.Equal("What is your kennel name?", screen.lblName.Text)
            Assert.True(screen.txtName.Visible)
            Assert.False(screen.cboName.Visible)
        End Using
    End Sub

    <Theory>
    <InlineData("", "Your Kennel must have a name")>
    <InlineData("A name that runs on well past forty characters", "Please limit your Kennel name to 40 Characters or less")>
    Public Sub CheckedMistake_IsShownAndNothingIsSaved(name As String, message As String)
        Using screen = Shown(Of frmName)()
            screen.txtName.Text = name
            Assert.Equal({"Kennel Tracker Help: " & message}, Answer(AddressOf screen.btnEnter.PerformClick))
            Assert.True(screen.Visible)
        End Using
        ' ReadAllText throws on a missing file, so New.txt must exist and be empty after the form
        ' is disposed, even though the base constructor deleted it.
        Assert.Equal("", File.ReadAllText(Kept("New.txt")))
    End Sub

    <Fact>
    Public Sub UserButton_SwapsTheBoxesAndItsText()
        Using screen = Shown(Of frmName)()
            screen.btnUser.PerformClick()
            Assert.Equal("I am a new user", screen.btnUser.Text)
            Assert.True(screen.cboName.Visible)
            Assert.False(screen.txtName.Visible)
            screen.btnUser.PerformClick()
            Assert.Equal("I am not a new user", screen.btnUser.Text)
            Assert.True(screen.txtName.Visible)
        End Using
    End Sub
End Class
