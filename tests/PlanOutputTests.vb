Imports System.IO
Imports Xunit

''' <summary>
''' Each test queues its dialog answers before the click that opens the dialog. It then drives the
''' editor through Program.InEditor inside Ui.Run, which fails the test for any dialog not queued,
''' any left unanswered, or an errlog.txt left behind.
''' </summary>
Public Class PlanOutputTests
    ''' <summary>
    ''' Types the first answer and moves on with Next, then types the second answer without pressing
    ''' Next; the tests still expect that second answer in the output.
    ''' </summary>
    Private Shared Sub Answer(ByVal editor As hazplan.frmCollect)
        editor.txtElement.Text = "Big Rock Quarry"
        editor.btnNext.PerformClick()
        editor.txtElement.Text = "Big Rock Aggregates"
    End Sub

    <Fact>
    Public Sub PrintToFileWritesThePlanWithTheAnswersTheDateAndTheChemicals()
        ' A new GUID-named folder, so the report never meets a file from an earlier test.
        Dim report As String = Path.Combine(Ui.NewFolder(), "plan.rpt")
        Ui.Run(
            Sub()
                ' Stored before the editor opens, in the database Run has just copied fresh, so
                ' the plan's closing chemical list holds exactly this one chemical.
                Ui.StoreChemicals(Sample.Acetone)
                Program.InEditor("MSHA",
                    Sub(editor)
                        Answer(editor)
                        ' Queued before the menu click because the save dialog is modal; the timer
                        ' types the path and clicks Save once the dialog is visible.
                        Ui.Choose(editor.SaveFileDialog1, report)
                        editor.mnuWriteReport.PerformClick()
                        ' Answers the question about saving changes, which is asked when InEditor
                        ' closes the editor after these steps.
                        Ui.Reply("No")
                    End Sub)
            End Sub)
        Dim lines As String() = File.ReadAllLines(report)
        ' Unanswered questions print their label with nothing after it. The date line joins
        ' Now.Date to text, so its time part is midnight and its form is VB's own date-to-string
        ' conversion.
        Assert.Equal({"HAZARD COMMUNICATION PROGRAM", "Big Rock Quarry", "Mine operator: Big Rock Aggregates", "MSHA mine ID: ", "Address: ", "Date: " & Now.Date}, lines.Take(6))
        ' The line itself is the failure message, so an overlong line shows which one it was.
        Assert.All(lines, Sub(line) Assert.True(line.Length <= 80, line))
        ' The last nine lines come from Acetone's fields. For example, Quantity "5 gal" and Per
        ' Unit "week" become "5 gal  Per  week", and two dash rules close the list.
        Assert.Equal({"The hazardous chemicals known to be at this mine are listed below.", "       ---------------------------------    ",
                      "CAS number = 67-64-1", "Chemical name = Acetone", "Manufacturer = Acme", "Location = Shop", "5 gal  Per  week",
                      "   --------------", "   --------------"}, lines.Skip(lines.Length - 9))
    End Sub

    <Fact>
    Public Sub AnAnswerWithALessThanSignIsWrittenAndOneThatReadsAsATokenIsReportedOnce()
        Dim report As String = Path.Combine(Ui.NewFolder(), "plan.rpt")
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        ' A "<" followed by a space has to come through as plain text, while
                        ' "<Aggregates>" below reads as a token.
                        editor.txtElement.Text = "Big Rock Quarry, pH < 7"
                        editor.btnNext.PerformClick()
                        editor.txtElement.Text = "Big Rock <Aggregates>"
                        Ui.Choose(editor.SaveFileDialog1, report)
                        ' Queued before the click so the error box raised while writing is
                        ' answered with OK.
                        Ui.Reply("OK")
                        editor.mnuWriteReport.PerformClick()
                        ' Run fails if errlog.txt exists at the end, so the file left by the
                        ' expected error is removed inside the steps.
                        File.Delete(Path.Combine(Ui.Folder, "errlog.txt"))
                        Ui.Reply("No")
                    End Sub)
            End Sub)
        Assert.Equal({"HAZARD COMMUNICATION PROGRAM", "Big Rock Quarry, pH < 7"}, File.ReadAllLines(report).Take(2))
        ' Exactly one box, so the bad token is reported once and not at every pass over it.
        Assert.Equal(1, Ui.Messages.Where(Function(message) message.StartsWith("ERROR! error found in getOneLine")).Count())
    End Sub

    <Fact>
    Public Sub PrintPreviewLaysThePlanOutOnPages()
        Ui.Run(
            Sub()
                Dim pages As New List(Of Boolean)
                Program.InEditor("OSHA",
                    Sub(editor)
                        Answer(editor)
                        ' Added after handlers already attached, so it reads the HasMorePages
                        ' value they set for each page.
                        AddHandler editor.prdoc.PrintPage, Sub(sender, e) pages.Add(e.HasMorePages)
                        Ui.OnShown(Of PrintPreviewDialog)(Sub(preview) preview.Close())
                        editor.mnuPreview.PerformClick()
                        Ui.Reply("No")
                    End Sub)
                Assert.True(pages.Count >= 1)
                ' Only the last page reports no more pages: three pages give True, True, False,
                ' and 2 = 3 - 1.
                Assert.Equal(pages.Count - 1, pages.Where(Function(more) more).Count())
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintSendsThePlanToThePrinter()
        Dim pdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' One second of slack, so a PDF written in this same second still counts as newer.
        Dim before As DateTime = DateTime.Now.AddSeconds(-1)
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        Answer(editor)
                        Ui.Confirm(editor.PrintDialog2)
                        editor.mnuPrint.PerformClick()
                        Ui.Reply("No")
                    End Sub)
            End Sub)
        ' Waits up to 60 seconds for that PDF and returns its text.
        Dim printed As String = Printer.NextPdfText(pdfFolder, before)
        Assert.Contains("Mine operator: Big Rock Aggregates", printed)
        ' The plan's last line, which says that no chemicals are listed, is printed as well.
        Assert.Contains("No chemicals to list", printed)
    End Sub

    <Fact>
    Public Sub PrintAfterAPreviewPrintsAndAPreviewAfterAPrintDoesNot()
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        Answer(editor)
                        Dim pages As Integer = 0
                        AddHandler editor.prdoc.PrintPage, Sub(sender, e) pages += 1
                        Dim lastJob As Integer = Printer.LastJob()
                        ' Two rounds of preview then print, so a print follows a preview and, in
                        ' round two, a preview follows a print.
                        For Each run As Integer In {1, 2}
                            pages = 0
                            ' The preview lays its pages out when it first paints; it closes once it has.
                            Ui.OnShown(Of PrintPreviewDialog)(
                                Sub(preview)
                                    Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
                                    ' DoEvents lets the preview paint and so lay its pages out; it
                                    ' gives up after 10 seconds.
                                    Do While pages = 0 AndAlso DateTime.Now < deadline
                                        Application.DoEvents()
                                    Loop
                                    preview.Close()
                                End Sub)
                            editor.mnuPreview.PerformClick()
                            Assert.True(pages > 0)
                            ' The preview drew pages but added no printer job.
                            Assert.Equal(lastJob, Printer.LastJob())
                            Ui.Confirm(editor.PrintDialog2)
                            editor.mnuPrint.PerformClick()
                            ' Each print adds exactly one job.
                            Assert.Equal(lastJob + 1, Printer.LastJob())
                            lastJob += 1
                        Next
                        Ui.Reply("No")
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub AnAnswerOfTwoLinesIsPrintedAsTwoLines()
        Ui.Run(
            Sub()
                Program.InEditor("MSHA",
                    Sub(editor)
                        ' The line feed inside the answer must split it into two output lines.
                        editor.txtElement.Text = "Big Rock Quarry" & vbLf & "North pit"
                        Dim line As String = ""
                        Dim lines As New List(Of String)
                        ' The call with True is not checked; the four calls with False return the
                        ' next four lines into line.
                        editor.getOneLine(True, line)
                        For Each count As Integer In Enumerable.Range(1, 4)
                            editor.getOneLine(False, line)
                            lines.Add(line)
                        Next
                        Assert.Equal({"HAZARD COMMUNICATION PROGRAM", "Big Rock Quarry", "North pit", "Mine operator: "}, lines)
                        Ui.Reply("No")
                    End Sub)
            End Sub)
    End Sub
End Class

Friend Module Printer
    ''' <summary>The text of the first PDF that the printer stand-in writes after the time given.</summary>
    Friend Function NextPdfText(ByVal folder As String, ByVal after As DateTime) As String
        Dim deadline As DateTime = DateTime.Now.AddSeconds(60)
        Do
            ' The folder may not exist yet. Of the PDFs newer than after, the earliest by write
            ' time is taken.
            Dim printed As FileInfo = If(Directory.Exists(folder), New DirectoryInfo(folder).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime > after).OrderBy(Function(f) f.LastWriteTime).FirstOrDefault(), Nothing)
            If printed IsNot Nothing Then
                ' Gives the file a second to be finished before it is read.
                Threading.Thread.Sleep(1000)
                Dim pdfToText As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & printed.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                ' Standard output is read to the end before WaitForExit, so a full pipe cannot
                ' block the child.
                Dim text As String = pdfToText.StandardOutput.ReadToEnd()
                pdfToText.WaitForExit()
                Return text
            End If
            ' After 60 seconds with no PDF, the assertion fails and names the folder; otherwise it
            ' polls every half second.
            Assert.True(DateTime.Now < deadline, "No PDF was printed to " & folder)
            Threading.Thread.Sleep(500)
        Loop
    End Function

    ''' <summary>The number of the last job the printer stand-in took, finished ones included; 0
    ''' before any.</summary>
    Friend Function LastJob() As Integer
        ' "-W all" lists finished jobs as well as queued ones.
        Dim lpstat As Process = Process.Start(New ProcessStartInfo("lpstat", "-W all -o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim jobs As String() = lpstat.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        lpstat.WaitForExit()
        ' Each line's first word ends in the job number after its last hyphen: "queue-7 user ..."
        ' gives 7. With no lines, the result is 0.
        Return jobs.Select(Function(job) CInt(job.Split(" "c)(0).Split("-"c).Last())).DefaultIfEmpty(0).Max()
    End Function
End Module
