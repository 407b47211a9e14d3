Imports System.IO
Imports Xunit

''' <summary>
''' Checks the editor window's chemical list button, exit, About box and help file.
''' </summary>
Public Class EditorWindowTests
    <Fact>
    Public Sub ChemicalListButtonOpensTheChemicalList()
        ' Row 0, column 1 is the stored chemical's name.
        ChemicalListTests.InList(Sub(list) Assert.Equal("Acetone", list.HazPlanDataGridView.Rows(0).Cells(1).Value), Sample.Acetone)
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveEndsTheProgramAndRemovesTheSnapshot()
        Ui.Run(
            Sub()
                Ui.OnShown(Of hazplan.frmIntro)(
                    Sub(intro)
                        Ui.OnShown(Of hazplan.frmCollect)(
                            Sub(editor)
                                ' A copy of the database exists while the editor is open; it must
                                ' be gone once the program ends.
                                Assert.True(File.Exists(Path.Combine(Ui.Folder, "HazPlan_Copy.mdb")))
                                editor.txtElement.Text = "Big Rock Quarry"
                                ' The cut keys are left to the answer box; they do not exit.
                                Dim cutKeys As Object() = {New Message(), Keys.Control Or Keys.X}
                                ' Ctrl+X is passed through the text box's command-key handling
                                ' with an empty message; the editor must stay open.
                                GetType(Control).GetMethod("ProcessCmdKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(editor.txtElement, cutKeys)
                                Assert.True(editor.Visible)
                                Ui.Reply("No")
                                ' No declines to save, and Quit ends the program so that Main
                                ' returns.
                                editor.mnuQuit.PerformClick()
                            End Sub)
                        intro.btnMSHA.PerformClick()
                    End Sub)
                hazplan.MainModule.Main()
                ' Only the save question is asked while exiting.
                Assert.Equal({"Do you want to save changes?"}, Ui.Messages)
            End Sub)
        Assert.False(File.Exists(Path.Combine(Ui.Folder, "HazPlan_Copy.mdb")))
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndTheDisclaimer()
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        Ui.OnShown(Of hazplan.frmAbout)(
                            Sub(about)
                                Assert.Equal("Version 3.1.2", about.Label2.Text)
                                Assert.StartsWith("Disclaimer of Liability", about.rtbBox1.Text)
                                about.btnOK.PerformClick()
                            End Sub)
                        editor.mnuAbout.PerformClick()
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpFileIsACompiledHelpFileInTheProgramFolder()
        ' Help hands this file to the shell, which Mono here cannot do; the file itself ships.
        Dim header As Byte() = File.ReadAllBytes(Path.Combine(Ui.Folder, "HCEditor.chm")).Take(4).ToArray()
        ' Compiled HTML help files begin with the four ASCII bytes "ITSF".
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(header))
    End Sub
End Class
