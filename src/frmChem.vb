' Edits a chemical list kept in the HazPlan table of HazPlanDataSet and shown in
' HazPlanDataGridView, with one entry at a time held in the text boxes and cboUnit. On load,
' HazPlan.mdb is copied to HazPlan_Copy.mdb before the table is filled. Add, update and delete
' change the table and then go through SaveCommon and SaveToDB, which write to the database and
' refill the table. When the form closes after changes without OK, a Yes to WarnOfCancel swaps the
' copy back in, undoing the session. The grid is copied into colChem as ChemInfo values, which
' feed the tab-separated export and the "||"-joined text handed to frmCollect for printing and, on
' close, for g_strChemicals. Import reads tab-separated lines and passes each new one to
' formCollect.AddARecord, while button enabling runs through the Set helpers, g_strAction and the
' grid's selection.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Public Class frmChem

    ''' <summary>
    ''' HazplanID, not a grid index, of the entry shown in the text boxes. TransferTextFromGridRow
    ''' sets it, and UpdateCommon searches the table for it.
    ''' </summary>
    Private g_intEditRowNum As Integer = 0
    ''' <summary>
    ''' ChemInfo values keyed by their ID as text, rebuilt from the grid by TransferChemsFromGrid.
    ''' ChemInfoToString and WriteSpreadData read them.
    ''' </summary>
    Friend colChem As New Collection

    ''' <summary>
    ''' Snapshot used for rollback. Slot 0 is unused; slots 1 to 6 hold Name, CASNo, Manufacturer,
    ''' Location, Quantity and Per Unit as captured by ExchangeRowInfo(False, ...).
    ''' </summary>
    Dim g_strInfoSave() As String = {"", "", "", "", "", "", ""}
    ''' <summary>
    ''' Currency manager for the HazPlan binding. SaveToDB ends its current edit so that a grid edit
    ''' still in progress reaches the table before HasChanges is tested.
    ''' </summary>
    Private WithEvents curm_Haz As CurrencyManager
    ''' <summary>
    ''' Keeps CheckDupFromFile's duplicate notice to one per import. OpenToolStripButton_Click
    ''' resets it after each import.
    ''' </summary>
    Friend g_blnDupeMessageShown As Boolean = False
    ''' <summary>
    ''' Starts True. FormClosing takes its save-without-asking path while this is True, then clears
    ''' it; mnuQuit_Click sets it again.
    ''' </summary>
    Friend g_blnOKPressed As Boolean = True
    ''' <summary>
    ''' Set by add, update, delete and import, and reset at the end of load. While it is False,
    ''' closing saves without asking.
    ''' </summary>
    Private g_blnChangesMade As Boolean = False
    ''' <summary>
    ''' Set by MessageCommon when a field exceeds 50 characters and cleared at the end of
    ''' CheckLengthEntries. While it is set, ShowDefaultText leaves the five text boxes as they are.
    ''' </summary>
    Private g_blnTooLongError As Boolean = False
    ''' <summary>
    ''' Holds "delete" from the start of DeleteCommon until DeleteSequence finishes. While it holds
    ''' "delete", SetAdds(True) does nothing.
    ''' </summary>
    Private g_strAction As String = ""
    Private Const intFormHeight As Integer = 550
    Private Const intFormWidth As Integer = 800

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Form related functions "

    ''' <summary>
    ''' The order matters here. The database is copied before Fill, so the copy is the state a
    ''' cancel restores. Fill must come before FindSetIDNum and TransferChemsFromGrid, because both
    ''' read the filled data. ShowDefaultText must come before SetAdds(False), because its change to
    ''' cboUnit fires cboUnit_TextChanged, which enables Add.
    ''' </summary>
    Private Sub frmChem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Width = intFormWidth
            Me.Height = intFormHeight

            ' The manager is taken from the binding context for the HazPlan table itself, so it
            ' stays valid when SaveToDB clears and refills that same table.
            curm_Haz = DirectCast(Me.BindingContext(Me.HazPlanDataSet.HazPlan), CurrencyManager)

            Me.Text = "Chemical List"
            ' The copy is made on every load, so a later cancel returns the database to its state
            ' when this form was opened.
            CopyDBase()
            HazPlanTableAdapter.Fill(HazPlanDataSet.HazPlan)
            FindSetIDNum()
            TransferChemsFromGrid()
            SetTabOrder()

            HazPlanDataGridView.DefaultCellStyle.ForeColor = System.Drawing.Color.FromKnownColor(Drawing.KnownColor.MenuText)
            ' Column 0 is HazplanID. It is hidden but still read by position in many methods
            ' below.
            HazPlanDataGridView.Columns(0).Visible = False

            SetDeletes(False)
            SetClears(False)
            ShowDefaultText()
            SetUpdates(False)
            SetAdds(False)

            ' When frmIntro flags program start, the form closes at once after loading.
            ' FormClosing then takes its save path, because g_blnOKPressed is still True, and
            ' hands frmCollect the chemical text.
            If frmIntro.g_blnProgStart Then
                frmIntro.g_blnProgStart = False
                QuitCommon()
            End If
            g_blnChangesMade = False
        Catch exUnhandled As Exception
            ' The relative name makes the log go to the current working directory, unlike
            ' ReadCont's log, which goes to the startup folder. Each entry is appended with the
            ' time.
            Dim swError As New StreamWriter("errlog.txt", True)
            Dim strErr As String = "ERROR! error found in form load " & exUnhandled.Message
            swError.WriteLine(strErr & " " & CStr(Now))
            swError.Close()
            MessageBox.Show(strErr)
        End Try
    End Sub

    ''' <summary>
    ''' Returns "" for a DBNull field, whose ToString is empty, and the field converted with CStr
    ''' otherwise. For example, a null Quantity gives "".
    ''' </summary>
    Private Function ConvertRowItemToString(ByVal drThis As System.Data.DataRow, ByVal strThis As String) As String
        Dim strConvert As String = drThis(strThis).ToString
        If strConvert = "" Then
            Return ""
        Else
            Return CStr(drThis(strThis))
        End If
    End Function

    ''' <summary>
    ''' Shared by the Quit menu and the OK button. Setting g_blnOKPressed sends FormClosing down the
    ''' path that saves and reports the list without asking.
    ''' </summary>
    Private Sub mnuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuit.Click, btnOK.Click
        Dim dt_this As System.Data.DataTable = Nothing
        dt_this = Me.HazPlanDataSet.Tables("HazPlan")
        Dim intThis As Integer = 0
        For Each dr_row As System.Data.DataRow In dt_this.Rows
            If dr_row(0) > intThis Then
                intThis = CInt(dr_row(0))
            End If
        Next dr_row

        g_blnOKPressed = True
        QuitCommon()
    End Sub

    ''' <summary>
    ''' All saving and restoring happens in frmChem_FormClosing, which Close raises.
    ''' </summary>
    Private Sub QuitCommon()
        Me.Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Returns True, after a notice, when another row matches new_row in all six text columns
    ''' compared as strings. The row with the same HazplanID is skipped, so an updated row is not
    ''' counted as a duplicate of itself. For example, editing ID 5 to match every field of ID 3
    ''' returns True. An exception shows its text and returns False, so the caller goes ahead with
    ''' the add or update.
    ''' </summary>
    Private Function CheckDuplicates(ByVal new_row As System.Data.DataRow) As Boolean
        Try
            Dim dt_this As System.Data.DataTable = Nothing
            dt_this = Me.HazPlanDataSet.Tables("HazPlan")
            For Each dr_row As System.Data.DataRow In dt_this.Rows
                If dr_row(1).ToString = new_row(1).ToString And _
                   dr_row(2).ToString = new_row(2).ToString And _
                   dr_row(3).ToString = new_row(3).ToString And _
                   dr_row(4).ToString = new_row(4).ToString And _
                   dr_row(5).ToString = new_row(5).ToString And _
                   dr_row(6).ToString = new_row(6).ToString Then
                    ' Late-bound comparison of the two ID objects. The equal case is the row being
                    ' checked against itself.
                    If dr_row(0) <> new_row(0) Then
                        MessageBox.Show("Duplicate entries are not allowed!", "Notice!", MessageBoxButtons.OK)
                        Return True
                        Exit Function
                    End If
                End If
            Next dr_row
            Return False
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Validates, builds and appends a new row from the text boxes, then saves. The name and Per
    ''' Unit fields are required: the first empty one is reported and the method leaves without
    ''' adding anything.
    ''' </summary>
    Private Sub AddCommon()
        Try
            While txtName.Text = "" Or cboUnit.Text = ""
                If txtName.Text = "" Then
                    MessageBox.Show("Please enter chemical name!")
                    Exit Sub
                End If
                If cboUnit.Text = "" Then
                    MessageBox.Show("Please enter the Period!")
                    Exit Sub
                End If
            End While
            Dim dt_this As System.Data.DataTable = Me.HazPlanDataSet.Tables("HazPlan")
            Dim new_row As System.Data.DataRow
            new_row = dt_this.NewRow

            ' Truncation runs first so that the shortened texts are what goes into the row.
            CheckLengthEntries()
            ' The counter is raised before use. FindSetIDNum leaves it at the highest ID plus one,
            ' so with a highest ID of 7 the counter becomes 9 and the new row gets 9. A rejected
            ' duplicate still uses up its number.
            formCollect.g_intHazIDCount = formCollect.g_intHazIDCount + 1

            new_row("HazplanID") = formCollect.g_intHazIDCount
            new_row("Name") = Me.txtName.Text
            new_row("CASNo") = Me.txtCAS.Text
            new_row("Manufacturer") = Me.txtMfg.Text
            new_row("Location") = Me.txtLoc.Text
            new_row("Quantity") = Me.txtQty.Text
            new_row("Per Unit") = Me.cboUnit.Text

            Dim intID As Integer = CInt(new_row(0))

            ' new_row is not in the table yet, so it is compared with every existing row. Only a
            ' non-duplicate is appended and saved; SaveToDB then refills the table.
            Dim blnDupe As Boolean = CheckDuplicates(new_row)
            If Not blnDupe Then
                dt_this.Rows.Add(new_row)
                SaveCommon()
                SetUpdates(False)
                DeselectAllRows()
            End If
            g_blnChangesMade = True
        Catch exUnhandled As Exception
            MessageBox.Show("Error creating new chemical." & ControlChars.CrLf & exUnhandled.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the selection of every grid row, so nothing stays marked for update or delete.
    ''' </summary>
    Private Sub DeselectAllRows()
        For ct As Integer = 0 To Me.HazPlanDataGridView.Rows.Count - 1
            If Me.HazPlanDataGridView.SelectedRows.Contains(Me.HazPlanDataGridView.Rows(ct)) Then
                Me.HazPlanDataGridView.Rows(ct).Selected = False
            End If
        Next ct
    End Sub

    ''' <summary>
    ''' Selects the grid row whose ID cell equals intRowNum, by a late-bound comparison of the
    ''' formatted cell with the number. It needs that ID to be in the grid. UpdateCommon calls it
    ''' after the refill, where the updated row keeps its ID.
    ''' </summary>
    Private Sub FindAddedRow(ByVal intRowNum As Integer)
        Dim intCount As Integer = 0
        For intCount = 0 To Me.HazPlanDataGridView.Rows.Count - 1
            If Me.HazPlanDataGridView.Item(0, intCount).FormattedValue = intRowNum Then
                Exit For
            End If
        Next intCount
        Me.HazPlanDataGridView.Rows(intCount).Selected = True
    End Sub

    Private Sub ShowCommon()
        Try
            Dim dt_this As System.Data.DataTable = Nothing
            dt_this = Me.HazPlanDataSet.Tables("HazPlan")
            If dt_this.Rows.Count > 0 Then
                Dim intRowIndex As Integer = Me.HazPlanDataGridView.SelectedRows.Item(0).Index
                Dim dr_this As System.Data.DataRow = dt_this.Rows(intRowIndex)
                ExchangeRowInfo(False, dr_this)
                Me.g_intEditRowNum = CInt(dr_this("HazplanID"))
                Me.txtName.Text = ConvertRowItemToString(dr_this, "Name")
                Me.txtCAS.Text = ConvertRowItemToString(dr_this, "CASNo")
                Me.txtMfg.Text = ConvertRowItemToString(dr_this, "Manufacturer")
                Me.txtLoc.Text = ConvertRowItemToString(dr_this, "Location")
                Me.txtQty.Text = ConvertRowItemToString(dr_this, "Quantity")
                Me.cboUnit.Text = ConvertRowItemToString(dr_this, "Per Unit")
            End If
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the text boxes into the table row whose HazplanID is g_intEditRowNum, then saves and
    ''' reselects it. If the new values duplicate another row, the values from g_strInfoSave are put
    ''' back instead.
    ''' </summary>
    Private Sub UpdateCommon()
        Try
            Dim dt_this As System.Data.DataTable = Nothing
            dt_this = Me.HazPlanDataSet.Tables("HazPlan")
            Dim blnOK As Boolean = False
            Dim dr_row As System.Data.DataRow
            ' After Exit For, dr_row still refers to the matching row, which the steps below
            ' change.
            For Each dr_row In dt_this.Rows
                If CInt(dr_row("HazplanID")) = Me.g_intEditRowNum Then
                    blnOK = True
                    Exit For
                End If
            Next
            ' This case arises when g_intEditRowNum holds no ID in the table, for example 0 before
            ' any entry has been shown.
            If Not blnOK Then
                MessageBox.Show("Row not found!!")
                Exit Sub
            End If

            CheckLengthEntries()

            dr_row("Name") = Me.txtName.Text
            dr_row("CASNo") = Me.txtCAS.Text
            dr_row("Manufacturer") = Me.txtMfg.Text
            dr_row("Location") = Me.txtLoc.Text
            dr_row("Quantity") = Me.txtQty.Text
            dr_row("Per Unit") = Me.cboUnit.Text
            ' The row already holds the new values and keeps its own ID, so CheckDuplicates skips
            ' it and compares it only with the others.
            Dim blnDupe As Boolean = CheckDuplicates(dr_row)
            If Not blnDupe Then
                SetUpdates(False)
                SaveCommon()
                FindAddedRow(Me.g_intEditRowNum)
            Else
                ' The rollback relies on g_strInfoSave having been filled for this same row when
                ' it was shown, by DisplaySelectedRow or DisplaySelectedRow_Key.
                ExchangeRowInfo(True, dr_row)
                'roll back all changes due to dupe
                dr_row("Name") = Me.g_strInfoSave(1)
                dr_row("CASNo") = Me.g_strInfoSave(2)
                dr_row("Manufacturer") = Me.g_strInfoSave(3)
                dr_row("Location") = Me.g_strInfoSave(4)
                dr_row("Quantity") = Me.g_strInfoSave(5)
                dr_row("Per Unit") = Me.g_strInfoSave(6)
            End If
            g_blnChangesMade = True
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' With blnRestore False, it copies the row's six text fields into g_strInfoSave, with DBNull
    ''' becoming "". With True, it writes them back, which undoes an edit of that row.
    ''' </summary>
    Private Sub ExchangeRowInfo(ByVal blnRestore As Boolean, ByVal dr_row As System.Data.DataRow)
        If blnRestore Then
            'roll back changes
            dr_row("Name") = Me.g_strInfoSave(1)
            dr_row("CASNo") = Me.g_strInfoSave(2)
            dr_row("Manufacturer") = Me.g_strInfoSave(3)
            dr_row("Location") = Me.g_strInfoSave(4)
            dr_row("Quantity") = Me.g_strInfoSave(5)
            dr_row("Per Unit") = Me.g_strInfoSave(6)
        Else
            Me.g_strInfoSave(1) = ConvertRowItemToString(dr_row, "Name")
            Me.g_strInfoSave(2) = ConvertRowItemToString(dr_row, "CASNo")
            Me.g_strInfoSave(3) = ConvertRowItemToString(dr_row, "Manufacturer")
            Me.g_strInfoSave(4) = ConvertRowItemToString(dr_row, "Location")
            Me.g_strInfoSave(5) = ConvertRowItemToString(dr_row, "Quantity")
            Me.g_strInfoSave(6) = ConvertRowItemToString(dr_row, "Per Unit")
        End If
    End Sub

    ''' <summary>
    ''' Deletes every selected grid row through its bound DataRowView, saves, and then refreshes the
    ''' form. g_strAction is set first so that nothing in between can enable Add.
    ''' </summary>
    Private Sub DeleteCommon()
        Try
            g_strAction = "delete"
            Dim intCount As Integer
            intCount = Me.HazPlanDataGridView.SelectedRows.Count
            ' Walks from the last selected row to the first, because each Delete can change the
            ' SelectedRows collection being indexed.
            For intCount = intCount - 1 To 0 Step -1
                CType(Me.HazPlanDataGridView.SelectedRows(intCount).DataBoundItem, System.Data.DataRowView).Delete()
            Next intCount
            SaveCommon()
            ' After the save, every remaining row is marked unchanged, so SaveToDB's next
            ' HasChanges test sees only later edits.
            Me.HazPlanDataSet.AcceptChanges()
            If Me.HazPlanDataGridView.Rows.Count > 0 Then
                DisplaySelectedRow()
            Else
                ShowDefaultText()
            End If
            g_blnChangesMade = True
            SetClears(False)
            SetDeletes(False)
            SetAdds(False)
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when exactly one row is selected. It takes that row's ID and name from columns 0
    ''' and 1, asks for confirmation, and then deletes the row carrying that ID.
    ''' </summary>
    Private Sub DeleteSequence()
        If Me.HazPlanDataGridView.SelectedRows.Count = 1 Then
            Dim blnDel As Boolean = False
            Dim intID As Integer = 0
            Dim intCount As Integer = 0
            For intCount = 0 To Me.HazPlanDataGridView.Rows.Count - 1
                If Me.HazPlanDataGridView.Rows(intCount).Selected Then
                    intID = Me.HazPlanDataGridView.Item(0, intCount).FormattedValue
                    blnDel = True
                    Exit For
                End If
            Next intCount
            ' intCount is the selected row's index, left there by the Exit For above.
            Dim strName As String = Me.HazPlanDataGridView.Item(1, intCount).FormattedValue
            If MessageBox.Show("This chemical is going to be deleted: " & strName & "?", "Warning!", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                ' Leaves the current cell while its row still exists, so no current cell stays on
                ' the deleted row.
                Me.HazPlanDataGridView.CurrentCell = Nothing
                ' The row is found by ID again after the current cell is cleared, so DeleteCommon
                ' deletes the row the user confirmed.
                For intCount = 0 To Me.HazPlanDataGridView.Rows.Count - 1
                    If Me.HazPlanDataGridView.Item(0, intCount).FormattedValue = intID Then
                        Me.HazPlanDataGridView.Rows(intCount).Selected = True
                        Exit For
                    End If
                Next intCount
                DeleteCommon()
                ShowDefaultText()
                DeselectAllRows()
                txtName.Focus()
                g_strAction = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' SaveToDB shows its own errors in a message box, so only an exception escaping it is written
    ''' to the console here.
    ''' </summary>
    Private Sub SaveCommon()
        Try
            SaveToDB()
        Catch exUnhandled As Exception
            Console.WriteLine("Save error occurred: " & exUnhandled.ToString)
        End Try
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        DeleteSequence()
    End Sub


    ''' <summary>
    ''' Turns off TabStop on every control under parent, going down through nested containers. A
    ''' control without children ends that branch.
    ''' </summary>
    Private Sub SetAllControlFalse(ByVal parent As Control)
        If parent Is Nothing Then Exit Sub
        If Not parent.HasChildren Then Exit Sub
        Try
            For Each childControl As Control In parent.Controls
                childControl.TabStop = False
                If childControl.HasChildren Then
                    SetAllControlFalse(childControl)
                End If
            Next childControl
        Catch unhandledException As Exception
            MessageBox.Show(unhandledException.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After every tab stop is cleared, only the six entry fields and the six buttons are reached
    ''' by Tab, in order 1 to 12. The grid is left out of the tab order.
    ''' </summary>
    Private Sub SetTabOrder()
        SetAllControlFalse(Me)
        txtName.TabStop = True
        txtName.TabIndex = 1
        txtCAS.TabStop = True
        txtCAS.TabIndex = 2
        txtMfg.TabStop = True
        txtMfg.TabIndex = 3
        txtLoc.TabStop = True
        txtLoc.TabIndex = 4
        txtQty.TabStop = True
        txtQty.TabIndex = 5
        cboUnit.TabStop = True
        cboUnit.TabIndex = 6
        btnAddNew.TabStop = True
        btnAddNew.TabIndex = 7
        btnClear.TabStop = True
        btnClear.TabIndex = 8
        btnUpdate.TabStop = True
        btnUpdate.TabIndex = 9
        btnDelete.TabStop = True
        btnDelete.TabIndex = 10
        btnOK.TabStop = True
        btnOK.TabIndex = 11
        btnCancel.TabStop = True
        btnCancel.TabIndex = 12
    End Sub

    ''' <summary>
    ''' Rebuilds colChem from the grid rows in their displayed order, so a sort made in the grid
    ''' carries into printing and export.
    ''' </summary>
    Private Sub TransferChemsFromGrid()
        Try
            Dim dt_this As System.Data.DataTable = Nothing
            dt_this = Me.HazPlanDataSet.Tables("HazPlan")
            ' Collection indexes start at 1, so removing item 1 until the count is zero empties
            ' it.
            While Me.colChem.Count > 0
                Me.colChem.Remove(1)
            End While
            ' Sets the table's length limit on the six text columns. The form itself cuts the five
            ' typed fields to 50 characters before they reach the table.
            dt_this.Columns(1).MaxLength = 150
            dt_this.Columns(2).MaxLength = 150
            dt_this.Columns(3).MaxLength = 150
            dt_this.Columns(4).MaxLength = 150
            dt_this.Columns(5).MaxLength = 150
            dt_this.Columns(6).MaxLength = 150
            ' Cells are read by column name. An ID that converts to 0 or less is stored but left
            ' out by ChemInfoToString. Adding a second entry under a key already present raises an
            ' error, which the handler below shows.
            For Each row As System.Windows.Forms.DataGridViewRow In Me.HazPlanDataGridView.Rows
                Dim ciThis As New ChemInfo
                ciThis.intID = CInt(row.Cells("HazplanIDDataGridViewTextBoxColumn").Value)
                ciThis.strName = CStr(row.Cells("NameDataGridViewTextBoxColumn").Value)
                ciThis.strCaseNo = CStr(row.Cells("CASNoDataGridViewTextBoxColumn").Value)
                ciThis.strManufacturer = CStr(row.Cells("ManufacturerDataGridViewTextBoxColumn").Value)
                ciThis.strLocation = CStr(row.Cells("LocationDataGridViewTextBoxColumn").Value)
                ciThis.strAmount = CStr(row.Cells("QuantityDataGridViewTextBoxColumn").Value)
                ciThis.strPeriod = CStr(row.Cells("PerUnitDataGridViewTextBoxColumn").Value)
                colChem.Add(ciThis, ciThis.intID.ToString)
            Next
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One chemical as text fields plus its integer ID. As a structure, it is copied into each For
    ''' Each variable that reads it.
    ''' </summary>
    Friend Structure ChemInfo
        Dim intID As Integer
        Dim strName As String
        Dim strCaseNo As String
        Dim strManufacturer As String
        Dim strLocation As String
        Dim strAmount As String
        Dim strPeriod As String
    End Structure

    ''' <summary>
    ''' Joins colChem into a single string with "||" after each line. Each entry with an ID above 0
    ''' adds six lines: CAS number, name, manufacturer, location, "quantity  Per  unit" and a dashed
    ''' rule. One more rule closes the list. An empty collection gives only "No chemicals to
    ''' list||".
    ''' </summary>
    Friend Function ChemInfoToString() As String
        Dim sbThis As New System.Text.StringBuilder
        Dim strEndl As String = "||"
        If colChem.Count <= 0 Then
            sbThis.Append("No chemicals to list").Append(strEndl)
        Else
            For Each ciThis As ChemInfo In colChem
                If ciThis.intID > 0 Then
                    sbThis.Append("CAS number = ").Append(ciThis.strCaseNo).Append(strEndl)
                    sbThis.Append("Chemical name = ").Append(ciThis.strName).Append(strEndl)
                    sbThis.Append("Manufacturer = ").Append(ciThis.strManufacturer).Append(strEndl)
                    sbThis.Append("Location = ").Append(ciThis.strLocation).Append(strEndl)
                    sbThis.Append(ciThis.strAmount).Append("  Per  ").Append(ciThis.strPeriod).Append(strEndl)
                    sbThis.Append("   --------------").Append(strEndl)
                End If
            Next
            sbThis.Append("   --------------").Append(strEndl)
        End If
        Return sbThis.ToString
    End Function

    ''' <summary>
    ''' Up and Down fill the text boxes from the row the arrow moves to, Delete runs the confirmed
    ''' delete, and Escape closes the form.
    ''' </summary>
    Private Sub HazPlanDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HazPlanDataGridView.KeyDown
        Select Case e.KeyCode
            Case Keys.Down
                DisplaySelectedRow_Key("down")
            Case Keys.Up
                DisplaySelectedRow_Key("up")
            Case Keys.Delete
                DeleteSequence()
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Fills the text boxes from the row next to the selected one, in the direction of the arrow,
    ''' and captures it for rollback. With no selection it does nothing. With more than one row
    ''' selected, it keeps only the first selected row and stops.
    ''' </summary>
    Private Sub DisplaySelectedRow_Key(ByVal strDirection As String)
        Dim inti As Integer
        Dim intSelected As Integer = 0
        Dim blnSelected As Boolean
        For inti = 0 To Me.HazPlanDataGridView.Rows.Count - 1
            If Me.HazPlanDataGridView.Rows(inti).Selected Then
                intSelected = intSelected + 1
            End If
        Next inti
        If intSelected > 0 Then
            If intSelected <> 1 Then
                MessageBox.Show("Only one row can be selected.")
                intSelected = 0
                Dim intj As Integer
                For intj = 0 To Me.HazPlanDataGridView.Rows.Count - 1
                    If Me.HazPlanDataGridView.Rows(intj).Selected Then
                        intSelected = intSelected + 1
                        If intSelected > 1 Then
                            Me.HazPlanDataGridView.Rows(intj).Selected = False
                            Me.HazPlanDataGridView.Refresh()
                        End If
                    End If
                Next intj
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        blnSelected = False
        ' With exactly one row selected, Exit For leaves inti at that row's index.
        For inti = 0 To Me.HazPlanDataGridView.Rows.Count - 1
            If Me.HazPlanDataGridView.Rows(inti).Selected Then
                blnSelected = True
                Exit For
            End If
        Next inti
        If Not blnSelected Then
            MessageBox.Show("No row was selected.")
            Exit Sub
        End If

        ' The target is clamped to the grid. In five rows, Down from index 4 stays at 4, and Up
        ' from index 0 stays at 0.
        Dim intMoveMe As Integer = 0
        If strDirection = "down" Then
            intMoveMe = inti + 1
            If inti + 1 > Me.HazPlanDataGridView.Rows.Count - 1 Then
                intMoveMe = inti
            End If
        ElseIf strDirection = "up" Then
            intMoveMe = inti - 1
            If inti - 1 < 0 Then
                intMoveMe = 0
            End If
        End If
        TransferTextFromGridRow(intMoveMe)
        ' Keeps the shown row's values, as a click does, for UpdateCommon's rollback.
        ExchangeRowInfo(False, CType(Me.HazPlanDataGridView.Rows(intMoveMe).DataBoundItem, System.Data.DataRowView).Row)
        SetAdds(False)
    End Sub

    ''' <summary>
    ''' Escape closes the form. Any other key in an entry field enables Add and Clear and disables
    ''' Delete. Update is enabled only when the table has rows, and SetUpdates adds the condition
    ''' that a grid row is selected.
    ''' </summary>
    Private Sub txtCAS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCAS.KeyDown, txtName.KeyDown, txtLoc.KeyDown, txtQty.KeyDown, txtMfg.KeyDown, cboUnit.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
                Exit Sub
            Case Else
        End Select
        SetAdds(True)
        SetClears(True)
        SetDeletes(False)
        Dim dt_this As System.Data.DataTable = Nothing
        dt_this = Me.HazPlanDataSet.Tables("HazPlan")
        If dt_this.Rows.Count > 0 Then
            SetUpdates(True)
        End If
    End Sub

#End Region

#Region " Menu and related subs "

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub mnuWhatIsHaz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWhatIsHaz.Click
        ' Opens the help file from the program's folder through the shell's association for its
        ' type.
        Dim strFile As String = System.Windows.Forms.Application.StartupPath & "\"
        Dim strFilePath As String = strFile & "HCEditor.chm"
        System.Diagnostics.Process.Start(strFilePath)
    End Sub

    Private Sub mnuSpread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSpread.Click
        ' colChem is refreshed first so the export matches the grid as displayed.
        TransferChemsFromGrid()
        WriteSpreadData("")
    End Sub

    ''' <summary>
    ''' A non-empty strAppendFileName is appended to without a dialog. Otherwise the user picks a
    ''' file in sfdSave, and it is overwritten. Fields are separated by tabs with a header line
    ''' starting "Name", which is the layout ReadCont and ParseChemLine read back.
    ''' </summary>
    Friend Sub WriteSpreadData(ByVal strAppendFileName As String)
        Try
            Dim strSeperator As String = ControlChars.Tab
            Dim swSpread As StreamWriter
            If strAppendFileName <> "" Then
                swSpread = New StreamWriter(strAppendFileName, True)
            Else
                With Me.sfdSave
                    .Title = "Export to Spreadsheet"
                    .Filter = "Spreadsheet files (*.csv)|*.csv|All files (*.*)|*.*"
                    .InitialDirectory = fileFolder
                End With
                ' Cancelling the dialog leaves without creating a file.
                If Me.sfdSave.ShowDialog() <> DialogResult.OK Then Exit Sub

                Dim strFilePath As String = Me.sfdSave.FileName

                If strFilePath <> "" Then
                    swSpread = New StreamWriter(strFilePath)
                Else
                    Exit Sub
                End If
            End If

            ' Writes colChem, which the export handlers take from the grid first. The header is
            ' written only when there is at least one entry.
            If Me.colChem.Count > 0 Then
                swSpread.WriteLine("Name" & strSeperator & _
                "CAS No." & strSeperator & _
                "Manufacturer" & strSeperator & _
                "Location" & strSeperator & _
                "Quantity" & strSeperator & _
                "Per Unit")
                Dim ciThis As ChemInfo
                For Each ciThis In Me.colChem
                    swSpread.WriteLine(ciThis.strName & strSeperator & _
                    ciThis.strCaseNo & strSeperator & _
                    ciThis.strManufacturer & strSeperator & _
                    ciThis.strLocation & strSeperator & _
                    ciThis.strAmount & strSeperator & _
                    ciThis.strPeriod)
                Next
            End If
            ' The writer is closed here on the normal path. An exception before this point is only
            ' shown in a message box.
            swSpread.Close()
            swSpread.Dispose()
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the list. colChem is refreshed, its text is handed to frmCollect.g_strTemp, and
    ''' frmCollect.g_blnPrintingChems is set for the duration. getOneLine is called with True before
    ''' printing, and pdChem_PrintPage then calls it with False for each line.
    ''' </summary>
    Private Sub mnuPrintChem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintChem.Click
        Try
            If prtChemDialog.ShowDialog = DialogResult.OK Then
                TransferChemsFromGrid()
                frmCollect.g_strTemp = ChemInfoToString()
                frmCollect.g_blnPrintingChems = True
                Dim strThis As String = ""
                frmCollect.getOneLine(True, strThis)
                ' StandardPrintController prints without the default progress dialog.
                pdChem.PrintController = New System.Drawing.Printing.StandardPrintController
                pdChem.Print()
                frmCollect.g_blnPrintingChems = False
            End If
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the single selected row in the text boxes and stores its table values in g_strInfoSave
    ''' for UpdateCommon's rollback. With no selection it does nothing. With more than one row
    ''' selected, it keeps only the first and stops.
    ''' </summary>
    Private Sub DisplaySelectedRow()
        Try
            Dim inti As Integer
            Dim intSelected As Integer = 0
            For inti = 0 To Me.HazPlanDataGridView.Rows.Count - 1
                If Me.HazPlanDataGridView.Rows(inti).Selected Then
                    intSelected = intSelected + 1
                End If
            Next inti
            If intSelected > 0 Then
                If intSelected <> 1 Then
                    MessageBox.Show("Only one row can be selected.")
                    intSelected = 0
                    Dim intj As Integer
                    For intj = 0 To Me.HazPlanDataGridView.Rows.Count - 1
                        If Me.HazPlanDataGridView.Rows(intj).Selected Then
                            intSelected = intSelected + 1
                            If intSelected > 1 Then
                                Me.HazPlanDataGridView.Rows(intj).Selected = False
                                Me.HazPlanDataGridView.Refresh()
                            End If
                        End If
                    Next intj
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
            Dim blnSelected As Boolean = False
            Dim intSearchID As Integer = 0
            Dim dr_this As System.Data.DataRow
            ' The table row is found by HazplanID rather than by position, because a sorted grid
            ' need not be in table order.
            For inti = 0 To Me.HazPlanDataGridView.Rows.Count - 1
                If Me.HazPlanDataGridView.Rows(inti).Selected Then
                    intSearchID = CInt(Me.HazPlanDataGridView.Item(0, inti).FormattedValue)
                    blnSelected = True
                    Exit For
                End If
            Next inti
            If Not blnSelected Then
                MessageBox.Show("No row was selected.")
                Exit Sub
            End If

            Dim dt_this As System.Data.DataTable = Nothing
            dt_this = Me.HazPlanDataSet.Tables("HazPlan")
            For Each dr_this In dt_this.Rows
                If dr_this("HazplanID") = intSearchID Then
                    ExchangeRowInfo(False, dr_this)
                    Exit For
                End If
            Next dr_this
            ' inti is still the selected row's index from the search above.
            TransferTextFromGridRow(inti)
            SetUpdates(False)
            SetAdds(False)
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Reads cells by position, so it depends on the grid's column order: ID, Name, CASNo,
    ''' Manufacturer, Location, Quantity, Per Unit. It also enables Delete and Clear for the shown
    ''' entry.
    ''' </summary>
    Private Sub TransferTextFromGridRow(ByVal intNum As Integer)
        Me.g_intEditRowNum = CInt(Me.HazPlanDataGridView.Item(0, intNum).FormattedValue)
        Me.txtName.Text = CStr(Me.HazPlanDataGridView.Item(1, intNum).FormattedValue)
        Me.txtCAS.Text = CStr(Me.HazPlanDataGridView.Item(2, intNum).FormattedValue)
        Me.txtMfg.Text = CStr(Me.HazPlanDataGridView.Item(3, intNum).FormattedValue)
        Me.txtLoc.Text = CStr(Me.HazPlanDataGridView.Item(4, intNum).FormattedValue)
        Me.txtQty.Text = CStr(Me.HazPlanDataGridView.Item(5, intNum).FormattedValue)
        Me.cboUnit.Text = CStr(Me.HazPlanDataGridView.Item(6, intNum).FormattedValue)
        SetDeletes(True)
        SetClears(True)
    End Sub

    ''' <summary>
    ''' Empties the five text boxes unless g_blnTooLongError is set, and always sets the unit to
    ''' "day". Setting cboUnit.Text to a different value raises cboUnit_TextChanged, which enables
    ''' Add, so callers set the buttons after calling this.
    ''' </summary>
    Private Sub ShowDefaultText()
        If Not g_blnTooLongError Then
            Me.txtName.Text = ""
            Me.txtCAS.Text = ""
            Me.txtMfg.Text = ""
            Me.txtLoc.Text = ""
            Me.txtQty.Text = ""
        End If
        Me.cboUnit.Text = "day"
    End Sub

    Private Sub CancelCommon()
        Try
            SwapDBase()
            HazPlanTableAdapter.Fill(Me.HazPlanDataSet.HazPlan)
            SaveCommon()
            Me.Close()
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteSequence()
    End Sub

    ''' <summary>
    ''' Saves the edit and then returns the form to an empty state: no selection, blank fields and
    ''' the edit buttons off. The Set calls follow each ShowDefaultText to undo what
    ''' cboUnit_TextChanged enables.
    ''' </summary>
    Private Sub btnUpdate_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click, mnuUpdate.Click
        UpdateCommon()
        ShowDefaultText()
        SetAdds(False)
        SetClears(False)
        SetUpdates(False)
        DisplaySelectedRow()
        txtName.Focus()
        ShowDefaultText()
        SetAdds(False)
        SetClears(False)
        SetUpdates(False)
        SetDeletes(False)
        DeselectAllRows()
        txtName.Focus()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' After AddCommon, whether or not it added a row, the fields are reset and every edit button
    ''' is turned off. The Set calls come after ShowDefaultText so that its unit change does not
    ''' leave Add enabled.
    ''' </summary>
    Private Sub btnAddNew_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click, btnAddNew.Click
        AddCommon()
        txtName.Focus()
        g_blnChangesMade = True
        ShowDefaultText()
        SetAdds(False)
        SetClears(False)
        SetUpdates(False)
        SetDeletes(False)
        DeselectAllRows()
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Marks every row unchanged before the entry is shown again. DisplaySelectedRow looks the row
    ''' up by ID, so the sort order does not matter.
    ''' </summary>
    Private Sub HazPlanDataGridView_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles HazPlanDataGridView.ColumnHeaderMouseClick
        Me.HazPlanDataSet.AcceptChanges()
        DisplaySelectedRow()
    End Sub

    Private Sub HazPlanDataGridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HazPlanDataGridView.Click
        DisplaySelectedRow()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click, mnuClear.Click
        ShowDefaultText()
        SetAdds(False)
        SetClears(False)
        SetUpdates(False)
        SetDeletes(False)
        DeselectAllRows()
        txtName.Focus()
    End Sub

    Private Sub HelpToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Dim strFile As String = System.Windows.Forms.Application.StartupPath & "\"
        Dim strFilePath As String = strFile & "HCEditor.chm"
        System.Diagnostics.Process.Start(strFilePath)
    End Sub

    Private Sub PrintToolStripButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Try
            If prtChemDialog.ShowDialog = DialogResult.OK Then
                TransferChemsFromGrid()
                frmCollect.g_strTemp = ChemInfoToString()
                frmCollect.g_blnPrintingChems = True
                Dim strThis As String = ""
                frmCollect.getOneLine(True, strThis)
                pdChem.PrintController = New System.Drawing.Printing.StandardPrintController
                pdChem.Print()
                frmCollect.g_blnPrintingChems = False
            End If
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enables Add, except while a delete is in progress, and disables Delete. The Update pair is
    ''' first turned off and then on again only if a grid row is selected, so it is off whenever
    ''' nothing is selected.
    ''' </summary>
    Private Sub cboUnit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnit.TextChanged
        SetUpdates(False)
        SetAdds(True)
        SetUpdates(True)
        SetDeletes(False)
    End Sub

    ''' <summary>
    ''' Commits any pending grid edit. If the dataset then has changes, it writes them with the
    ''' adapter and clears and refills the table, so the table matches the database. Errors are
    ''' shown in a message box here and are not passed to the caller.
    ''' </summary>
    Private Sub SaveToDB()
        Try
            curm_Haz.EndCurrentEdit()
            If Me.HazPlanDataSet.HasChanges Then
                HazPlanTableAdapter.Update(Me.HazPlanDataSet.HazPlan)
                Me.HazPlanDataSet.Clear()
                HazPlanTableAdapter.Fill(Me.HazPlanDataSet.HazPlan)
            End If
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' When OK was pressed or nothing changed, it rebuilds colChem, hands its text to
    ''' frmCollect.g_strChemicals and saves. Otherwise, unless formCollect is closing, it asks
    ''' WarnOfCancel: Yes restores the database from the copy, and No keeps the form open. When
    ''' formCollect is closing, the form closes with neither a save nor a restore.
    ''' </summary>
    Private Sub frmChem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If g_blnOKPressed Or Not g_blnChangesMade Then
                g_blnOKPressed = False
                TransferChemsFromGrid()
                frmCollect.g_strChemicals = ChemInfoToString()
                SaveToDB()
                Dim strFile As String = System.Windows.Forms.Application.StartupPath & "\"
                Exit Sub
            End If
            If Not MainModule.formCollect.g_blnFrmCollectClosing Then
                If WarnOfCancel() Then
                    Try
                        ' Putting the copy back as HazPlan.mdb and refilling undoes every change
                        ' written during this session. SaveCommon then finds nothing to write
                        ' unless the refill left pending changes.
                        SwapDBase()
                        HazPlanTableAdapter.Fill(Me.HazPlanDataSet.HazPlan)
                        SaveCommon()
                        Exit Sub
                    Catch exUnhandled1 As Exception
                        MessageBox.Show(exUnhandled1.ToString)
                        Exit Sub
                    End Try
                End If
                e.Cancel = True
            End If
        Catch exUnhandled2 As Exception
            MessageBox.Show(exUnhandled2.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces HazPlan_Copy.mdb in the program folder with a fresh copy of HazPlan.mdb. A previous
    ''' copy is sent to the Recycle Bin first, because CopyFile without overwrite would otherwise
    ''' fail on it.
    ''' </summary>
    Private Sub CopyDBase()
        Try
            Dim strFile As String = System.Windows.Forms.Application.StartupPath & "\"
            Dim strNewFile As String = strFile & "HazPlan_Copy.mdb"
            Dim strExistFile As String = strFile & "HazPlan.mdb"

            If My.Computer.FileSystem.FileExists(strExistFile) Then
                If My.Computer.FileSystem.FileExists(strNewFile) Then
                    My.Computer.FileSystem.DeleteFile(strNewFile, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)
                End If
                My.Computer.FileSystem.CopyFile(strExistFile, strNewFile)
            Else
                MessageBox.Show("Database file not found!!")
            End If
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the copy as the live database. The live file is first renamed to HazPlan.tmp, after
    ''' any old .tmp is removed, because Rename cannot replace an existing file. The copy is then
    ''' renamed into place, and CopyDBase makes a new copy so a later cancel restores the same
    ''' state. If the copy is missing, HazPlan.mdb is already renamed away, and CopyDBase reports
    ''' the database as not found.
    ''' </summary>
    Private Sub SwapDBase()
        Try
            Dim strFile As String = System.Windows.Forms.Application.StartupPath & "\"

            Dim strTmpFile As String = strFile & "HazPlan.tmp"
            If My.Computer.FileSystem.FileExists(strTmpFile) Then
                My.Computer.FileSystem.DeleteFile(strTmpFile, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)
            End If

            Dim strNewFile As String = strFile & "HazPlan.mdb"
            Rename(strNewFile, strTmpFile)

            Dim strFileCopy As String = strFile & "HazPlan_Copy.mdb"
            If My.Computer.FileSystem.FileExists(strFileCopy) Then
                Rename(strFileCopy, strNewFile)
            Else
                MessageBox.Show("Database copy file not found!!")
            End If
            CopyDBase()
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets formCollect.g_intHazIDCount to the highest ID in column 0 plus one, using a late-bound
    ''' comparison. An empty table gives 1, and IDs 3, 7 and 5 give 8.
    ''' </summary>
    Private Sub FindSetIDNum()
        Dim dt_this As System.Data.DataTable = Me.HazPlanDataSet.Tables("HazPlan")
        Dim intThis As Integer = 0
        For Each dr_row As System.Data.DataRow In dt_this.Rows
            If dr_row(0) > intThis Then
                intThis = CInt(dr_row(0))
            End If
        Next dr_row
        formCollect.g_intHazIDCount = intThis + 1
    End Sub

    ''' <summary>
    ''' The adapter Update runs before Clear so that rows ReadChems marked deleted, when the user
    ''' chose to replace the list, reach the database before the table is emptied. The refill then
    ''' shows the database's current contents.
    ''' </summary>
    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click, OpenToolStripButton.Click
        Try
            ReadChemsOnly()

            HazPlanTableAdapter.Update(Me.HazPlanDataSet.HazPlan)
            Me.HazPlanDataSet.Clear()
            HazPlanTableAdapter.Fill(Me.HazPlanDataSet.HazPlan)
            g_blnDupeMessageShown = False
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Imports chemical lines from strReader. strThis, when not empty, is a data line ReadCont has
    ''' already read, and it is handled before any further line. If the grid has rows, the user
    ''' either appends, with duplicates checked, or marks every existing row deleted. The caller
    ''' writes those deletions later.
    ''' </summary>
    Private Sub ReadChems(ByVal strReader As System.IO.StreamReader, ByVal strThis As String)
        Dim intAdded As Integer = 0
        Dim blnExistingData As Boolean = False
        Try
            If HazPlanDataGridView.Rows.Count > 0 Then
                If MessageBox.Show("Do you want to add to the existing chemicals list?", "Chemicals exist!", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    blnExistingData = True
                Else
                    For intCount As Integer = HazPlanDataGridView.Rows.Count - 1 To 0 Step -1
                        CType(HazPlanDataGridView.Rows(intCount).DataBoundItem, System.Data.DataRowView).Delete()
                    Next
                End If
            End If

            ' The starting value only needs to be non-Nothing so the loop begins. Each pass then
            ' takes strThis once, if it was given, or reads the next line.
            Dim strLine As String = ""
            If strThis = "" Then
                strLine = "continue"
            Else
                strLine = strThis
            End If
            While strLine IsNot Nothing
                If strThis <> "" Then
                    strLine = strThis
                    strThis = ""
                Else
                    strLine = strReader.ReadLine
                End If
                If strLine = "@End of chemicals" Or strLine Is Nothing Then
                    Exit While
                End If
                ' Short lines are passed over. For example, a line of one-letter fields with five
                ' tabs, such as "A", tab, "B" and four more tabs, is seven characters long and is
                ' skipped.
                If strLine.Length <= 10 Then
                    Continue While
                End If
                Dim strParsed() As String = ParseChemLine(strLine)
                ' A line that does not parse gives an empty name, which is not a chemical.
                If strParsed(0) = "" Then Continue While

                Dim blnDupes As Boolean = False
                If blnExistingData Then
                    blnDupes = CheckDupFromFile(strParsed)
                End If
                ' Each accepted line is passed to formCollect.AddARecord with the path of
                ' HazPlan.mdb, and it is counted in the closing message.
                If Not blnDupes Then
                    Dim strFileLade As String = System.Windows.Forms.Application.StartupPath & "\"
                    Dim strDbase As String = strFileLade & "HazPlan.mdb"
                    formCollect.AddARecord(strDbase, strParsed)
                    intAdded = intAdded + 1
                End If
            End While
            strReader.Close()
            strReader.Dispose()

            If blnExistingData Then
                MessageBox.Show(intAdded.ToString & " items were added.")
            Else
                MessageBox.Show(intAdded.ToString & " items listed.")
            End If
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits a line into six fields at its tabs. A line without exactly five tabs gives six empty
    ''' strings, which ReadChems skips because of the empty name. Each field has trailing spaces
    ''' removed. The sixth field must match an item of formChem.cboUnit, or it becomes "day". For
    ''' example, "Acetone", "67-64-1", "Maker", "Shelf 2", "5" and "fortnight", joined by tabs,
    ''' parse with the last field set to "day" unless "fortnight" is in that list.
    ''' </summary>
    Private Function ParseChemLine(ByVal strLine As String) As String()
        Dim strThis() As String = {"", "", "", "", "", ""}
        Try
            Dim strLet As String
            Dim intLine As Integer
            Dim intFound As Integer = 0
            For intLine = 0 To strLine.Length - 1
                strLet = strLine.Substring(intLine, 1)
                If strLet = ControlChars.Tab Then
                    intFound = intFound + 1
                End If
            Next
            If intFound <> 5 Then
                Return strThis
            End If

            Dim intCount As Integer = 0
            For intCount = 0 To 4
                Dim intIndex As Integer = strLine.IndexOf(ControlChars.Tab)
                ' The substring includes the tab, and the next line drops that last character,
                ' which leaves exactly the text before the tab.
                strThis(intCount) = strLine.Substring(0, intIndex + 1)
                strThis(intCount) = strThis(intCount).Substring(0, strThis(intCount).Length - 1)
                strThis(intCount) = strThis(intCount).TrimEnd
                strLine = strLine.Substring(intIndex + 1, strLine.Length - intIndex - 1)
            Next intCount
            strThis(5) = strLine
            strThis(5) = strThis(5).TrimEnd
            Dim blnFound As Boolean = False
            Dim intNum As Integer
            For intNum = 0 To formChem.cboUnit.Items.Count - 1
                If formChem.cboUnit.Items.Item(intNum) = strThis(5) Then
                    blnFound = True
                    Exit For
                End If
            Next
            If Not blnFound Then
                strThis(5) = "day"
            End If
            Return strThis
        Catch exUnhandled As Exception
            Return strThis
        End Try
    End Function

    ''' <summary>
    ''' Asks for a file, with .dta files as the first filter. g_blnChangesMade is set as soon as a
    ''' file is chosen, so a later close asks before keeping the import, even when nothing was
    ''' added.
    ''' </summary>
    Private Sub ReadChemsOnly()
        Dim dgrResult As DialogResult
        'open csv file from source
        Try
            With Me.OpenFileDialog1
                .FileName = ""
                .Title = "Retrieve Chemicals"
                .Filter = "Data Files *.dta|*.dta|Text Files *.txt|*.txt|spreadsheet files *.csv|*.csv|all specifications *.*|*.*"
                .InitialDirectory = fileFolder
                .FilterIndex = 1
                dgrResult = .ShowDialog
                If (dgrResult = DialogResult.OK) Then
                    If Not (.FileName = "") Then
                        g_blnChangesMade = True
                        ReadCont(.FileName)
                    End If
                End If
            End With
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Chooses how to read the file from its first line. A line with five tabs starts a chemical
    ''' table, and its header is skipped when it begins with "Name". A first line of "MSHA" or
    ''' "OSHA" starts a plan file, whose chemicals follow a "#end of text" marker and a "Name"
    ''' header. Any other first line is reported as having no chemicals.
    ''' </summary>
    Private Sub ReadCont(ByVal strFileName As String)
        Dim sr As System.IO.StreamReader = Nothing
        Try
            sr = New StreamReader(strFileName)
            Dim strLine As String
            strLine = sr.ReadLine()
            Dim strCounter As String
            Dim intLine As Integer
            Dim intPosition As Integer = 0
            ' An empty file makes strLine Nothing, and reading its length ends in the general
            ' handler below.
            For intLine = 0 To strLine.Length - 1
                strCounter = strLine.Substring(intLine, 1)
                If strCounter = ControlChars.Tab Then
                    intPosition = intPosition + 1
                End If
            Next
            If intPosition = 5 Then
                If strLine.StartsWith("Name") Then
                    ReadChems(sr, "")
                Else
                    ReadChems(sr, strLine)
                End If
            ElseIf strLine = "MSHA" Or strLine = "OSHA" Then
                ' Peek returns the code of the next line's first character, so the loop stops
                ' before the first line that starts with "#". At the end of the stream, Peek
                ' returns -1 and ReadLine returns Nothing.
                While Not (sr.Peek = Asc("#") Or strLine Is Nothing)
                    strLine = sr.ReadLine
                End While
                strLine = sr.ReadLine
                If strLine = "#end of text" Then
                    strLine = sr.ReadLine
                    If strLine Is Nothing Then
                        sr.Close()
                        sr.Dispose()
                        MessageBox.Show("No chemicals in this file!")
                        DeselectAllRows()
                        txtName.Focus()
                    ElseIf strLine.StartsWith("Name") Then
                        ReadChems(sr, "")
                    End If
                End If
            Else
                sr.Close()
                sr.Dispose()
                MessageBox.Show("No chemicals found.", "Notice!")
            End If
            ' Closing again is harmless; this closes a plan whose chemicals part is missing and a
            ' file whose import ReadChems stopped on an error.
            sr.Close()
            DeselectAllRows()
            txtName.Focus()
        Catch exUnauthorizedAccess As UnauthorizedAccessException
            If Not sr Is Nothing Then
                sr.Close()
                sr.Dispose()
            End If
        Catch endData As IO.EndOfStreamException
            sr.Close()
            sr.Dispose()
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
            Dim swError As New StreamWriter(System.Windows.Forms.Application.StartupPath & "\errlog.txt", True)
            Dim strErr As String = "ERROR! error found in read from disk -- " & exUnhandled.Message
            swError.WriteLine(strErr & " " & CStr(Now))
            swError.Close()
            If Not sr Is Nothing Then
                sr.Close()
                sr.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Checks a parsed line against every table row. Array fields 0 to 5 are compared with columns
    ''' 1 to 6 as strings, and no ID is excluded. The notice appears only once until
    ''' g_blnDupeMessageShown is reset, but every duplicate returns True.
    ''' </summary>
    Friend Function CheckDupFromFile(ByVal strArray() As String) As Boolean
        Dim dt_this As System.Data.DataTable = Me.HazPlanDataSet.Tables("HazPlan")
        For Each dr_row As System.Data.DataRow In dt_this.Rows
            If dr_row(1).ToString = strArray(0).ToString AndAlso _
               dr_row(2).ToString = strArray(1).ToString AndAlso _
               dr_row(3).ToString = strArray(2).ToString AndAlso _
               dr_row(4).ToString = strArray(3).ToString AndAlso _
               dr_row(5).ToString = strArray(4).ToString AndAlso _
               dr_row(6).ToString = strArray(5).ToString Then
                If g_blnDupeMessageShown = False Then
                    MessageBox.Show("Duplicates of existing chemicals were found!  Duplicates will not be added to the list.", "Notice!", MessageBoxButtons.OK)
                    g_blnDupeMessageShown = True
                End If
                Return True
                Exit Function
            End If
        Next dr_row
        Return False
    End Function


    ''' <summary>
    ''' A request to disable always takes effect. A request to enable is ignored while g_strAction
    ''' is "delete".
    ''' </summary>
    Private Sub SetAdds(ByVal blnThis As Boolean)
        If blnThis Then
            If g_strAction = "delete" Then
                Exit Sub
            End If
        End If
        Me.btnAddNew.Enabled = blnThis
        Me.mnuAdd.Enabled = blnThis
    End Sub

    ''' <summary>
    ''' True enables Update only if a grid row is selected, and otherwise leaves the current state.
    ''' Callers that need it off without a selection call this with False first.
    ''' </summary>
    Private Sub SetUpdates(ByVal blnThis As Boolean)
        If blnThis Then
            Dim inti As Integer
            For inti = 0 To Me.HazPlanDataGridView.Rows.Count - 1
                If Me.HazPlanDataGridView.Rows(inti).Selected Then
                    Me.btnUpdate.Enabled = True
                    Me.mnuUpdate.Enabled = True
                    Exit For
                End If
            Next
        Else
            Me.btnUpdate.Enabled = blnThis
            Me.mnuUpdate.Enabled = blnThis
        End If
    End Sub

    Private Sub SetDeletes(ByVal blnThis As Boolean)
        Me.btnDelete.Enabled = blnThis
        Me.mnuDelete.Enabled = blnThis
    End Sub

    Private Sub SetClears(ByVal blnThis As Boolean)
        Me.btnClear.Enabled = blnThis
        Me.mnuClear.Enabled = blnThis
    End Sub

    Private Sub SetCancels(ByVal blnThis As Boolean)
        Me.btnCancel.Enabled = blnThis
    End Sub

    ''' <summary>
    ''' Each time the form is activated, it clears the selection and resets the fields to their
    ''' defaults.
    ''' </summary>
    Private Sub frmChem_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtName.Focus()
        DeselectAllRows()
        ShowDefaultText()
    End Sub

    ''' <summary>
    ''' Works like printing, but shows frmCollect.ppvd, with g_blnPrintingChems set only while that
    ''' dialog is open.
    ''' </summary>
    Private Sub mnuPPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPPreview.Click, tsbPntPreview.Click
        Try
            TransferChemsFromGrid()
            frmCollect.g_strTemp = ChemInfoToString()
            frmCollect.g_blnPrintingChems = True
            Dim strThis As String = ""
            frmCollect.getOneLine(True, strThis)
            frmCollect.ppvd.ShowDialog()
            frmCollect.g_blnPrintingChems = False
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
    End Sub

    Private Sub frmChem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    End Sub

    ''' <summary>
    ''' Raised for every row, including those added by each refill, so a save leaves no grid row
    ''' selected.
    ''' </summary>
    Private Sub HazPlanDataGridView_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles HazPlanDataGridView.RowsAdded
        DeselectAllRows()
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Returns True only when the user answers Yes.
    ''' </summary>
    Friend Function WarnOfCancel() As Boolean
        Dim dgrResult As DialogResult
        dgrResult = MessageBox.Show("The chemical list will be restored to its initial state. Continue?", "Caution", _
                                    MessageBoxButtons.YesNo)
        If (dgrResult = Windows.Forms.DialogResult.Yes) Then
            Return True
            Exit Function
        End If
        Return False
    End Function

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        DeleteSequence()
    End Sub

    ''' <summary>
    ''' Cuts each of the five text fields to 50 characters, showing a message for each field that
    ''' was too long. For example, a 62-character name keeps its first 50. cboUnit is not checked.
    ''' </summary>
    Private Sub CheckLengthEntries()
        Const intInternalLength As Integer = 50
        Dim intNameLength As Integer = Me.txtName.Text.Length
        Dim intCASLength As Integer = Me.txtCAS.Text.Length
        Dim intMfgLength As Integer = Me.txtMfg.Text.Length
        Dim intLocLength As Integer = Me.txtLoc.Text.Length
        Dim intAmountLength As Integer = Me.txtQty.Text.Length

        If MessageCommon(intNameLength, intInternalLength) Then
            Me.txtName.Text = Me.txtName.Text.Substring(0, intInternalLength)
        End If
        If MessageCommon(intCASLength, intInternalLength) Then
            Me.txtCAS.Text = Me.txtCAS.Text.Substring(0, intInternalLength)
        End If
        If MessageCommon(intMfgLength, intInternalLength) Then
            Me.txtMfg.Text = Me.txtMfg.Text.Substring(0, intInternalLength)
        End If
        If MessageCommon(intLocLength, intInternalLength) Then
            Me.txtLoc.Text = Me.txtLoc.Text.Substring(0, intInternalLength)
        End If
        If MessageCommon(intAmountLength, intInternalLength) Then
            Me.txtQty.Text = Me.txtQty.Text.Substring(0, intInternalLength)
        End If
        g_blnTooLongError = False
    End Sub

    ''' <summary>
    ''' The test is strictly greater, so exactly 50 characters pass without a message.
    ''' </summary>
    Private Function MessageCommon(ByVal intThis As Integer, ByVal intToThis As Integer) As Boolean
        If intThis > intToThis Then
            g_blnTooLongError = True
            MessageBox.Show("Exceeded allowed number of characters!")
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Escape on any of the six buttons closes the form.
    ''' </summary>
    Private Sub btnAddNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAddNew.KeyDown, btnClear.KeyDown, btnCancel.KeyDown, btnDelete.KeyDown, btnOK.KeyDown, btnUpdate.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
                Exit Sub
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Same as the Spreadsheet menu: refresh colChem, then ask for a file and export.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        TransferChemsFromGrid()
        WriteSpreadData("")
    End Sub

    ''' <summary>
    ''' Draws one page of the text prepared by frmCollect, one line per call to getOneLine(False,
    ''' ...). The line count is the margin height divided by the font's line height. For example,
    ''' 900 divided by 18 gives 50, so up to 50 lines are drawn while getOneLine keeps returning
    ''' True. Another page is requested when the last call returned True with non-empty text. The
    ''' font is created per page and disposed at the end.
    ''' </summary>
    Private Sub pdChem_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles pdChem.PrintPage
        Dim intVLoc As Integer
        Dim intHLoc As Integer
        Dim fontThis As System.Drawing.Font
        Dim intCount As Integer = 0
        Dim intNumLines As Single
        Dim intVMargin As Single
        Dim intHMargin As Single
        Dim intTopHeight As Single = 0
        Dim intPrintWidth As Integer
        Dim strText As String = ""

        intNumLines = 0
        intHMargin = ev.MarginBounds.Left
        intVMargin = ev.MarginBounds.Top

        fontThis = New Font("Arial", 12)
        intPrintWidth = ev.MarginBounds.Width

        Try
            intNumLines = ev.MarginBounds.Height / fontThis.GetHeight(ev.Graphics)

            Dim blnWork As Boolean = frmCollect.getOneLine(False, strText)
            While intCount < intNumLines And blnWork

                ' Line n is placed n line heights below the top margin.
                intTopHeight = intVMargin + (intCount * fontThis.GetHeight(ev.Graphics))
                ev.Graphics.DrawString(strText, fontThis, Brushes.Black, intHMargin, intTopHeight, New StringFormat)

                intCount = intCount + 1

                If intCount < intNumLines Then
                    blnWork = frmCollect.getOneLine(False, strText)
                End If
            End While
            ' The final line comes with False and is drawn here.
            If Not blnWork Then ev.Graphics.DrawString(strText, fontThis, Brushes.Black, intHMargin, intVMargin + (intCount * fontThis.GetHeight(ev.Graphics)), New StringFormat)

            If (strText <> Nothing) And (strText <> "") Then
                If blnWork Then
                    ev.HasMorePages = True
                End If
            Else
                ev.HasMorePages = False
            End If
        Catch exUnhandled As Exception
            MessageBox.Show(exUnhandled.ToString)
        End Try
        fontThis.Dispose()
    End Sub

#End Region

End Class
