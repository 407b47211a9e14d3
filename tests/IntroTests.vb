Imports Xunit

''' <summary>
''' Drives the intro window: its buttons, and the two reports it starts.
''' </summary>
Public Class IntroTests
    <Fact>
    Public Sub StartShowsTheIntroWindowWithItsThreeButtons()
        Ui.Run(
            Sub()
                Dim buttons As String() = Nothing
                Ui.OnShown(Of hazplan.frmIntro)(
                    Sub(intro)
                        ' The texts are captured while the window is shown and asserted after Main
                        ' returns, once the intro has closed.
                        buttons = {intro.btnMSHA.Text, intro.btnOSHA.Text, intro.btnExit.Text}
                        Assert.Equal("HazComWriter", intro.Text)
                        intro.Close()
                    End Sub)
                hazplan.MainModule.Main()
                Assert.Equal({"Produce MSHA Report", "Produce OSHA Report", "Exit HazComWriter"}, buttons)
            End Sub)
    End Sub

    ''' <summary>
    ''' Prompts per category in General, MSDS, Labeling, Training, Other order. MSHA has 6+4+4+4+3 =
    ''' 21, and OSHA has 5+4+4+4+3 = 20.
    ''' </summary>
    <Theory>
    <InlineData("MSHA", "Enter the name of the mine.", new Integer() {6, 4, 4, 4, 3})>
    <InlineData("OSHA", "Enter the name of the company.", new Integer() {5, 4, 4, 4, 3})>
    Public Sub ProduceReportLoadsTheChemicalsAndOpensTheEditorWithTheAgencysPrompts(agency As String, firstPrompt As String, categorySizes As Integer())
        Ui.Run(
            Sub()
                Ui.StoreChemicals(Sample.Acetone)
                Program.InEditor(agency,
                    Sub(editor)
                        Assert.Equal(agency & " Report", editor.lblAgency.Text)
                        Assert.Equal(firstPrompt, editor.lblPrompt.Text)
                        ' The entries list holds every prompt of the agency.
                        Assert.Equal(categorySizes.Sum(), editor.lstEntries.Items.Count)
                        Dim sizes As New List(Of Integer)
                        For Each category As RadioButton In {editor.rboGeneral, editor.rboMSSDS, editor.rboLabeling, editor.rboTraining, editor.rboOther}
                            ' Checking a category fills the sub-entries with that category's
                            ' prompts only.
                            category.Checked = True
                            sizes.Add(editor.lstSubEntries.Items.Count)
                        Next
                        Assert.Equal(categorySizes, sizes)
                        Assert.Contains("Chemical name = Acetone", hazplan.frmCollect.g_strChemicals)
                    End Sub)
                ' The chosen agency stays set after the editor closes.
                Assert.Equal(agency, hazplan.MainModule.Agency)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksAndEndsTheProgramOnlyOnYes()
        Ui.Run(
            Sub()
                Ui.OnShown(Of hazplan.frmIntro)(
                    Sub(intro)
                        Ui.Reply("No")
                        ' No keeps the intro open; Yes ends the program, so Main returns.
                        intro.btnExit.PerformClick()
                        Assert.True(intro.Visible)
                        Ui.Reply("Yes")
                        intro.btnExit.PerformClick()
                    End Sub)
                hazplan.MainModule.Main()
                ' The same question is asked on both presses.
                Assert.Equal({"Are you sure you want to exit the program?", "Are you sure you want to exit the program?"}, Ui.Messages)
            End Sub)
    End Sub
End Class
