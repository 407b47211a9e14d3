Imports System.IO
Imports Xunit

''' <summary>
''' Drives the chemical list through its buttons, menu items and grid keys. Each test checks the
''' grid and the chemicals kept afterwards. The stored chemicals are compared as each row's six
''' fields joined with "|".
''' </summary>
Public Class ChemicalListTests
    ''' <summary>Runs the steps in the chemical list, opened from the MSHA plan editor, with the
    ''' chemicals stored first.</summary>
    Friend Shared Sub InList(ByVal steps As Action(Of hazplan.frmChem), ParamArray ByVal stored()() As String)
        ' The chemicals are stored before the editor opens, so the list starts with exactly these
        ' rows, in the order the grid assertions expect.
        Ui.Run(
            Sub()
                Ui.StoreChemicals(stored)
                Program.InEditor("MSHA", Sub(editor) Program.InChemicalList(editor, steps))
            End Sub)
    End Sub

    ''' <summary>Types the chemical into the entry fields; typing enables Add, and Update when a row
    ''' is selected.</summary>
    Private Shared Sub Fill(ByVal list As hazplan.frmChem, ByVal chemical As String())
        list.txtName.Text = chemical(0)
        list.txtCAS.Text = chemical(1)
        list.txtMfg.Text = chemical(2)
        list.txtLoc.Text = chemical(3)
        list.txtQty.Text = chemical(4)
        list.cboUnit.Text = chemical(5)
        ' End moves the caret without changing the name, which adds a keystroke after all six
        ' fields are set.
        Ui.Press(list.txtName, Keys.End)
    End Sub

    ''' <summary>Clicks a row's Name cell, as the user selects a chemical.</summary>
    Private Shared Sub SelectRow(ByVal list As hazplan.frmChem, ByVal row As Integer)
        ' Column 1 holds the chemical name, the same index GridNames reads. The click lands 2
        ' pixels inside the cell's top-left corner.
        Dim cell As Rectangle = list.HazPlanDataGridView.GetCellDisplayRectangle(1, row, False)
        Dim click As New MouseEventArgs(MouseButtons.Left, 1, cell.X + 2, cell.Y + 2, 0)
        ' Mouse down, mouse up, then click: the order a real click produces.
        Ui.Raise(list.HazPlanDataGridView, "OnMouseDown", click)
        Ui.Raise(list.HazPlanDataGridView, "OnMouseUp", click)
        Ui.Raise(list.HazPlanDataGridView, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Returns the Name cell of every grid row from top to bottom, so each assertion checks both
    ''' the content and the order.
    ''' </summary>
    Private Shared Function GridNames(ByVal list As hazplan.frmChem) As String()
        Return list.HazPlanDataGridView.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    <Fact>
    Public Sub AddStoresTheChemicalAndTheGridShowsIt()
        InList(
            Sub(list)
                Fill(list, Sample.Diesel)
                list.btnAddNew.PerformClick()
                ' The new row comes after the stored one, and a successful add empties the name
                ' box.
                Assert.Equal({"Acetone", "Diesel fuel"}, GridNames(list))
                Assert.Equal("", list.txtName.Text)
            End Sub, Sample.Acetone)
        Assert.Equal({String.Join("|", Sample.Acetone), String.Join("|", Sample.Diesel)}, Ui.StoredChemicals())
    End Sub

    <Fact>
    Public Sub AddRefusesAnEmptyNameAndADuplicateAndCutsFieldsOverFiftyCharacters()
        InList(
            Sub(list)
                ' Backspace in the empty name box is a keystroke with no name, so the next Add
                ' reports the missing name.
                Ui.Press(list.txtName, Keys.Back)
                Ui.Reply("OK")
                list.btnAddNew.PerformClick()
                Fill(list, Sample.Acetone)
                Ui.Reply("OK")
                list.btnAddNew.PerformClick()
                Fill(list, Sample.Diesel)
                ' The location is 62 characters. The stored row expected below keeps only the
                ' first 50, so the add goes ahead after the warning and 12 characters are dropped.
                list.txtLoc.Text = New String("x"c, 62)
                Ui.Press(list.txtLoc, Keys.End)
                Ui.Reply("OK")
                list.btnAddNew.PerformClick()
            End Sub, Sample.Acetone)
        ' One message for each refused or trimmed add, in click order: empty name, then Acetone
        ' again, then the over-long location.
        Assert.Equal({"Please enter chemical name!", "Duplicate entries are not allowed!", "Exceeded allowed number of characters!"}, Ui.Messages)
        Assert.Equal({String.Join("|", Sample.Acetone), "Diesel fuel|68476-34-6|Fuel Co|" & New String("x"c, 50) & "|500 gal|month"}, Ui.StoredChemicals())
    End Sub

    <Fact>
    Public Sub UpdateChangesTheSelectedChemical()
        InList(
            Sub(list)
                ' Row 1 is Diesel fuel, the second chemical stored; selecting it loads its fields
                ' into the entry boxes.
                SelectRow(list, 1)
                Assert.Equal("Diesel fuel", list.txtName.Text)
                list.txtLoc.Text = "Fuel island"
                Ui.Press(list.txtLoc, Keys.End)
                ' After the refill Mono's grid keeps its first row selected beside the updated one.
                Ui.Reply("OK")
                list.btnUpdate.PerformClick()
            End Sub, Sample.Acetone, Sample.Diesel)
        ' Only the location of Diesel fuel changed; Acetone's row is untouched.
        Assert.Equal({String.Join("|", Sample.Acetone), "Diesel fuel|68476-34-6|Fuel Co|Fuel island|500 gal|month"}, Ui.StoredChemicals())
    End Sub

    <Fact>
    Public Sub UpdateRefusesADuplicateAndRollsBackTheRowShownByAClickOrTheDownKey()
        InList(
            Sub(list)
                ' Diesel fuel is shown in two ways: a click on row 1, or a click on row 0 followed
                ' by Down. Each pass types Acetone's values over Diesel and presses Update. The
                ' duplicate is refused, and the grid goes back to showing Diesel fuel rather than
                ' Acetone twice.
                Dim showDiesel As Action() = {
                    Sub() SelectRow(list, 1),
                    Sub()
                        SelectRow(list, 0)
                        Ui.Press(list.HazPlanDataGridView, Keys.Down)
                    End Sub}
                For Each show As Action In showDiesel
                    show()
                    Fill(list, Sample.Acetone)
                    Ui.Reply("OK")
                    list.btnUpdate.PerformClick()
                    Assert.Equal({"Acetone", "Diesel fuel"}, GridNames(list))
                Next
            End Sub, Sample.Acetone, Sample.Diesel)
        Assert.Equal({"Duplicate entries are not allowed!", "Duplicate entries are not allowed!"}, Ui.Messages)
        ' Neither refused update reached the stored list.
        Assert.Equal({String.Join("|", Sample.Acetone), String.Join("|", Sample.Diesel)}, Ui.StoredChemicals())
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedChemicalOnceConfirmedAndClearEmptiesTheFields()
        InList(
            Sub(list)
                SelectRow(list, 1)
                ' Cancel on the confirmation keeps both rows; the menu item then deletes once OK
                ' is given.
                Ui.Reply("Cancel")
                list.btnDelete.PerformClick()
                Assert.Equal(2, list.HazPlanDataGridView.Rows.Count)
                SelectRow(list, 1)
                Ui.Reply("OK")
                list.mnuDelete.PerformClick()
                Assert.Equal({"Acetone"}, GridNames(list))
                ' The click after the last row is deleted loads the row that is last now.
                SelectRow(list, 0)
                Assert.Equal("Acetone", list.txtName.Text)
                list.btnClear.PerformClick()
                Assert.Equal("", list.txtName.Text)
            End Sub, Sample.Acetone, Sample.Diesel)
        ' The confirmation names the chemical and ends with "?".
        Assert.Equal("This chemical is going to be deleted: Diesel fuel?", Ui.Messages.Last())
        Assert.Equal({String.Join("|", Sample.Acetone)}, Ui.StoredChemicals())
    End Sub

    <Fact>
    Public Sub OpenImportsATabSeparatedFileAddingToTheList()
        Dim sheet As String = Path.Combine(Ui.NewFolder(), "chemicals.csv")
        ' The sheet is a header, Acetone, a line that is not a chemical, then Diesel. Acetone is
        ' already stored, so 1 of the 2 chemical rows is added, and the totals line is not
        ' counted.
        File.WriteAllLines(sheet, {Sample.SheetHeader,
                                   String.Join(vbTab, Sample.Acetone), "Totals for the year", String.Join(vbTab, Sample.Diesel)})
        InList(
            Sub(list)
                Ui.Choose(list.OpenFileDialog1, sheet)
                ' Yes adds to the existing list. The two OKs answer the duplicate warning and the
                ' count.
                Ui.Reply("Yes")
                Ui.Reply("OK")
                Ui.Reply("OK")
                list.mnuOpen.PerformClick()
                Assert.Equal({"Acetone", "Diesel fuel"}, GridNames(list))
            End Sub, Sample.Acetone)
        Assert.Equal({"Do you want to add to the existing chemicals list?", "Duplicates of existing chemicals were found!  Duplicates will not be added to the list.", "1 items were added."}, Ui.Messages)
        Assert.Equal({String.Join("|", Sample.Acetone), String.Join("|", Sample.Diesel)}, Ui.StoredChemicals())
    End Sub

    <Fact>
    Public Sub OpenImportsThePlansChemicalsReplacingTheList()
        Dim plan As String = Path.Combine(Ui.NewFolder(), "plan.dta")
        ' The chemicals in a plan file follow the "#end of text" marker and the header. The list
        ' reads them even though this plan was written for OSHA and the editor is for MSHA.
        File.WriteAllLines(plan, {"OSHA", "Acme Manufacturing Company", "#end of text", Sample.SheetHeader,
                                  String.Join(vbTab, Sample.Diesel)})
        InList(
            Sub(list)
                Ui.Choose(list.OpenFileDialog1, plan)
                ' No replaces the list instead of adding, so Acetone is gone and only Diesel fuel
                ' remains.
                Ui.Reply("No")
                Ui.Reply("OK")
                list.mnuOpen.PerformClick()
                Assert.Equal({"Diesel fuel"}, GridNames(list))
            End Sub, Sample.Acetone)
        Assert.Equal("1 items listed.", Ui.Messages.Last())
        Assert.Equal({String.Join("|", Sample.Diesel)}, Ui.StoredChemicals())
    End Sub

    <Fact>
    Public Sub ExportWritesTheListAsTheGridShowsItAsATabSeparatedFile()
        Dim sheet As String = Path.Combine(Ui.NewFolder(), "export.csv")
        InList(
            Sub(list)
                ' Acetone is deleted and Diesel added, so the export holds Diesel alone, below the
                ' header, with its fields separated by tabs.
                SelectRow(list, 0)
                Ui.Reply("OK")
                list.btnDelete.PerformClick()
                Fill(list, Sample.Diesel)
                list.btnAddNew.PerformClick()
                Ui.Choose(list.sfdSave, sheet)
                list.mnuSpread.PerformClick()
                ' A second export that is cancelled leaves the file as it was.
                Fill(list, Sample.Acetone)
                list.btnAddNew.PerformClick()
                Ui.Choose(list.sfdSave, Nothing)
                list.mnuSpread.PerformClick()
            End Sub, Sample.Acetone)
        ' Only the first export is written; adding Acetone afterwards does not reach the file.
        Assert.Equal({Sample.SheetHeader, String.Join(vbTab, Sample.Diesel)}, File.ReadAllLines(sheet))
    End Sub

    <Fact>
    Public Sub PrintPreviewAndPrintLayOutAppendixA()
        Dim pdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before As DateTime = DateTime.Now.AddSeconds(-1)
        Dim previewed As Boolean = False
        InList(
            Sub(list)
                ' The preview closes itself as soon as it is shown; the flag proves that the
                ' preview appeared.
                Ui.OnShown(Of PrintPreviewDialog)(
                    Sub(preview)
                        previewed = True
                        preview.Close()
                    End Sub)
                list.mnuPPreview.PerformClick()
                ' The print dialog is confirmed ahead of the click that opens it.
                Ui.Confirm(list.prtChemDialog)
                list.mnuPrintChem.PerformClick()
            End Sub, Sample.Acetone)
        Assert.True(previewed)
        Dim printed As String = Printer.NextPdfText(pdfFolder, before)
        Assert.Contains("Hazardous Chemicals List", printed)
        ' Each chemical is printed as labelled lines such as "Chemical name = ...".
        Assert.Contains("Chemical name = Acetone", printed)
        ' The list ends with two dividers; the last is the line that ends the list.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(printed, "--------------").Count)
    End Sub

    <Fact>
    Public Sub OkHandsTheListToThePlanAndCancelRestoresItAsTheDialogOpened()
        Ui.Run(
            Sub()
                Ui.StoreChemicals(Sample.Acetone)
                Program.InEditor("MSHA",
                    Sub(editor)
                        Program.InChemicalList(editor,
                            Sub(list)
                                ' First opening: Diesel is added, and the list is handed back to
                                ' the plan text.
                                Fill(list, Sample.Diesel)
                                list.btnAddNew.PerformClick()
                            End Sub)
                        Assert.Contains("Chemical name = Diesel fuel", hazplan.frmCollect.g_strChemicals)
                        ' Second opening, through the editor's button: Acetone is deleted, then
                        ' Cancel and Yes restore the list.
                        Ui.OnShown(Of hazplan.frmChem)(
                            Sub(list)
                                SelectRow(list, 0)
                                Ui.Reply("OK")
                                list.btnDelete.PerformClick()
                                Ui.Reply("Yes")
                                list.btnCancel.PerformClick()
                            End Sub)
                        editor.btnToChem.PerformClick()
                    End Sub)
            End Sub)
        Assert.Equal("The chemical list will be restored to its initial state. Continue?", Ui.Messages.Last())
        ' The restore returns the list to how it was when this second opening began. That includes
        ' Diesel from the first opening, so both chemicals remain.
        Assert.Equal({String.Join("|", Sample.Acetone), String.Join("|", Sample.Diesel)}, Ui.StoredChemicals())
        ' Closing the editor removes the file that the restore set aside.
        Assert.False(File.Exists(Path.Combine(Ui.Folder, "HazPlan.tmp")))
    End Sub

    <Fact>
    Public Sub GridKeysShowTheNextRowDeleteAndClose()
        InList(
            Sub(list)
                SelectRow(list, 0)
                ' Down moves the selection and loads the next row's fields.
                Ui.Press(list.HazPlanDataGridView, Keys.Down)
                Assert.Equal("Diesel fuel", list.txtName.Text)
                SelectRow(list, 1)
                Ui.Reply("OK")
                ' The Delete key asks for the same confirmation as the Delete button.
                Ui.Press(list.HazPlanDataGridView, Keys.Delete)
                Assert.Equal({"Acetone"}, GridNames(list))
                ' Escape offers to restore the list; No keeps the deletion.
                Ui.Reply("No")
                Ui.Press(list.HazPlanDataGridView, Keys.Escape)
            End Sub, Sample.Acetone, Sample.Diesel)
        Assert.Equal("The chemical list will be restored to its initial state. Continue?", Ui.Messages.Last())
        ' Only Acetone is stored, because the restore was declined.
        Assert.Equal({String.Join("|", Sample.Acetone)}, Ui.StoredChemicals())
    End Sub
End Class
