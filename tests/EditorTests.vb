Imports Xunit

Public Class EditorTests
    <Fact>
    Public Sub NavigationMovesBetweenPromptsAndKeepsEachAnswer()
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        editor.txtElement.Text = "Big Rock Quarry"
                        editor.btnNext.PerformClick()
                        Assert.Equal("Enter the name of the mine operator.", editor.lblPrompt.Text)
                        editor.btnBack.PerformClick()
                        Assert.Equal("Big Rock Quarry", editor.txtElement.Text)
                        editor.btnLast.PerformClick()
                        Assert.True(editor.rboOther.Checked)
                        Ui.Reply("No")
                        editor.btnNext.PerformClick()
                        Assert.Equal("This is the end of the entry section.  Do you want to continue to the chemicals page?", Ui.Messages.Last())
                        editor.rboLabeling.Checked = True
                        Assert.Equal("Who checks that every container of a hazardous chemical arrives labeled?", editor.lblPrompt.Text)
                        Ui.Reply("No")
                    End Sub)
            End Sub)
    End Sub
End Class
