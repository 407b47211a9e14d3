Imports System.IO
Imports Xunit

''' <summary>
''' Drives the plan editor's prompt navigation, its file commands and its new-report commands, and
''' checks the prompts, the answers and the plan files written.
''' </summary>
Public Class EditorTests
    <Fact>
    Public Sub NavigationMovesBetweenPromptsAndKeepsEachAnswer()
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        ' An answer typed at one prompt must still be there after Next and Back.
                        editor.txtElement.Text = "Big Rock Quarry"
                        editor.btnNext.PerformClick()
                        Assert.Equal("Enter the name of the mine operator.", editor.lblPrompt.Text)
                        editor.btnBack.PerformClick()
                        Assert.Equal("Big Rock Quarry", editor.txtElement.Text)
                        ' Alt+End jumps to the last category, Other.
                        Ui.Press(editor.txtElement, Keys.End Or Keys.Alt)
                        Assert.True(editor.rboOther.Checked)
                        Ui.Reply("No")
                        ' Next at the last prompt asks whether to go on to the chemicals page; No
                        ' stays in the editor.
                        editor.btnNext.PerformClick()
                        Assert.Equal("This is the end of the entry section.  Do you want to continue to the chemicals page?", Ui.Messages.Last())
                        ' Next category wraps from Other back to General.
                        editor.mnuNextCat.PerformClick()
                        Assert.True(editor.rboGeneral.Checked)
                        editor.rboLabeling.Checked = True
                        Assert.Equal("Who checks that every container of a hazardous chemical arrives labeled?", editor.lblPrompt.Text)
                        ' Back from the first Labeling prompt crosses into the previous category
                        ' and lands on its last prompt.
                        editor.btnBack.PerformClick()
                        Assert.Equal("What is done when an MSDS is missing or out of date?", editor.lblPrompt.Text)
                        editor.btnFirst.PerformClick()
                        Assert.Equal("Big Rock Quarry", editor.txtElement.Text)
                        Ui.Reply("No")
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsWritesThePlanAndSaveRewritesIt()
        Dim plan As String = Path.Combine(Ui.NewFolder(), "plan.dta")
        Ui.Run(
            Sub()
                Ui.StoreChemicals(Sample.Acetone)
                Program.InEditor("MSHA",
                    Sub(editor)
                        editor.txtElement.Text = "Big Rock Quarry"
                        Ui.Choose(editor.SaveFileDialog1, plan)
                        editor.mnuSaveAs.PerformClick()
                        ' After Save As, the title shows the plan file.
                        Assert.Equal("NORBETOR HazComWriter -- /plan.dta", editor.Text)
                        ' A line break inside an answer is saved as "||", so each answer stays on
                        ' one line of the file: "Little Rock Quarry\nNorth pit" becomes "Little
                        ' Rock Quarry||North pit".
                        editor.txtElement.Text = "Little Rock Quarry" & vbLf & "North pit"
                        editor.mnuSave.PerformClick()
                    End Sub)
            End Sub)
        Dim lines As String() = File.ReadAllLines(plan)
        Assert.Equal({"MSHA", "Little Rock Quarry||North pit"}, lines.Take(2))
        Assert.Equal({"#end of text", Sample.SheetHeader,
                      String.Join(vbTab, Sample.Acetone)}, lines.Skip(22))
    End Sub

    <Fact>
    Public Sub OpenRestoresTheAnswersAndAddsThePlansChemicals()
        Dim plan As String = Path.Combine(Ui.NewFolder(), "plan.dta")
        ' After the agency line, the answers fill the prompts in order: the mine first, then the
        ' operator.
        File.WriteAllLines(plan, {"MSHA", "Big Rock Quarry", "Big Rock Aggregates", "#end of text", Sample.SheetHeader,
                                  String.Join(vbTab, Sample.Acetone),
                                  String.Join(vbTab, Sample.Diesel)})
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        Ui.Choose(editor.OpenFileDialog1, plan)
                        Ui.Reply("OK")
                        editor.mnuGetExisting.PerformClick()
                        Assert.Equal("Big Rock Quarry", editor.txtElement.Text)
                        editor.btnNext.PerformClick()
                        Assert.Equal("Big Rock Aggregates", editor.txtElement.Text)
                        Assert.Equal("NORBETOR HazComWriter -- /plan.dta", editor.Text)
                        ' Opening the same plan again adds none of its chemicals a second time.
                        Ui.Choose(editor.OpenFileDialog1, plan)
                        Ui.Reply("OK")
                        Ui.Reply("OK")
                        editor.mnuGetExisting.PerformClick()
                    End Sub)
                Assert.Equal("2 chemicals added to current list.", Ui.Messages.First())
                Assert.Equal({"Duplicates of existing chemicals were found!  Duplicates will not be added to the list.",
                              "0 chemicals added to current list."}, Ui.Messages.Skip(1).Take(2))
            End Sub)
        Assert.Equal({String.Join("|", Sample.Acetone), String.Join("|", Sample.Diesel)}, Ui.StoredChemicals())
    End Sub

    <Fact>
    Public Sub OpenRefusesAPlanWrittenForTheOtherAgency()
        Dim plan As String = Path.Combine(Ui.NewFolder(), "plan.dta")
        File.WriteAllLines(plan, {"OSHA", "Acme Manufacturing Company", "#end of text"})
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        Ui.Choose(editor.OpenFileDialog1, plan)
                        Ui.Reply("OK")
                        editor.mnuGetExisting.PerformClick()
                        ' The refused plan loads no answers.
                        Assert.Equal("", editor.txtElement.Text)
                        editor.txtElement.Text = "Big Rock Quarry"
                        editor.mnuSave.PerformClick()
                    End Sub)
                Assert.StartsWith("This file was created for OSHA but you have elected to create a report for MSHA.", Ui.Messages.Single())
            End Sub)
        ' The refused file is not taken as the file to save to, so it keeps its contents.
        Assert.Equal({"OSHA", "Acme Manufacturing Company", "#end of text"}, File.ReadAllLines(plan))
    End Sub

    <Fact>
    Public Sub RevertToSavedRestoresTheSavedAnswersAndANewReportLeavesTheFileAlone()
        Dim plan As String = Path.Combine(Ui.NewFolder(), "plan.dta")
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        editor.txtElement.Text = "Big Rock Quarry"
                        Ui.Choose(editor.SaveFileDialog1, plan)
                        editor.mnuSaveAs.PerformClick()
                        editor.txtElement.Text = "Little Rock Quarry"
                        Ui.Reply("Yes")
                        ' Yes reverts to the answer last saved.
                        editor.mnuRevert.PerformClick()
                        Assert.Equal("Big Rock Quarry", editor.txtElement.Text)
                        ' A new report is neither saved over the file nor reverted to it.
                        Ui.Reply("No")
                        ' No declines to save before the new report starts.
                        editor.mnuMSHAReport.PerformClick()
                        editor.txtElement.Text = "Little Rock Quarry"
                        editor.mnuSave.PerformClick()
                        Ui.Reply("Yes")
                        editor.mnuRevert.PerformClick()
                        Assert.Equal("", editor.txtElement.Text)
                        Ui.Reply("No")
                    End Sub)
            End Sub)
        ' Saving and reverting in the new report left the earlier file as it was.
        Assert.Equal("Big Rock Quarry", File.ReadAllLines(plan)(1))
    End Sub

    <Fact>
    Public Sub NewReportAsksToSaveAndStartsTheOtherAgencysPlan()
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        editor.btnNext.PerformClick()
                        ' This answer belongs to the MSHA plan and must not carry over to the new
                        ' OSHA report.
                        editor.txtElement.Text = "Big Rock Aggregates"
                        Ui.Reply("No")
                        editor.mnuOSHAReport.PerformClick()
                        Assert.Equal("Do you want to save changes?", Ui.Messages.Last())
                        Assert.Equal("OSHA Report", editor.lblAgency.Text)
                        Assert.Equal("Enter the name of the company.", editor.lblPrompt.Text)
                        Assert.Equal("NORBETOR HazComWriter -- New File", editor.Text)
                        editor.btnNext.PerformClick()
                        Assert.Equal("", editor.txtElement.Text)
                        Ui.Reply("No")
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewReportKeepsOneLabelForEachPrompt()
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        ' Starting a new report must not add the prompt labels again: 21 stays 21
                        ' rather than 42.
                        editor.ToolStripSplitButton1.PerformButtonClick()
                        Assert.Equal(21, editor.lstEntries.Items.Count)
                        editor.btnLast.PerformClick()
                        Ui.Reply("No")
                        editor.btnNext.PerformClick()
                        ' Declining to go on to the chemicals keeps the selection on the last
                        ' entry.
                        Assert.Equal("Hazard determination", editor.lstEntries.SelectedItem)
                    End Sub)
            End Sub)
    End Sub
End Class
