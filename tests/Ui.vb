Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports Mono.Data.Sqlite
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Works the program the way a user does. Each test runs on a thread of its own, so the forms'
''' default instances are new, on an empty chemical database, while a timer answers the dialogs
''' the program opens, in the order the test expects them.
''' </summary>
Friend Module Ui
    Private ReadOnly expected As New Queue(Of KeyValuePair(Of Func(Of Boolean), Action))
    Private ReadOnly unexpected As New List(Of String)
    Private failure As Exception
    ''' <summary>The text of every message box the program showed, in order.</summary>
    Friend ReadOnly Messages As New List(Of String)
    Friend ReadOnly Folder As String = Application.StartupPath
    Friend ReadOnly Database As String = Path.Combine(Folder, "HazPlan.mdb")

    ''' <summary>The program's default form instances on the calling thread.</summary>
    Friend ReadOnly Property Forms() As hazplan.My.MyProject.MyForms
        Get
            Return hazplan.My.MyProject.Forms
        End Get
    End Property

    Friend Sub Run(ByVal body As Action)
        expected.Clear()
        unexpected.Clear()
        Messages.Clear()
        failure = Nothing
        For Each leftover As String In {"HazPlan.mdb", "HazPlan_Copy.mdb", "HazPlan.tmp", "errlog.txt"}
            File.Delete(Path.Combine(Folder, leftover))
        Next
        File.Copy(Path.Combine(Folder, "empty", "HazPlan.mdb"), Database)

        Dim worker As New Thread(
            Sub()
                Dim timer As Windows.Forms.Timer = Nothing
                Try
                    timer = StartTimer()
                    body()
                Catch ex As Exception
                    If failure Is Nothing Then failure = ex
                Finally
                    If timer IsNot Nothing Then timer.Dispose()
                    For Each openForm As Form In Application.OpenForms.Cast(Of Form).ToList()
                        openForm.Dispose()
                    Next
                End Try
            End Sub)
        worker.IsBackground = True
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        If Not worker.Join(TimeSpan.FromSeconds(90)) Then
            Throw New TimeoutException("The program did not finish; still expected: " & expected.Count & " dialogs")
        End If
        If failure IsNot Nothing Then
            Throw New Exception("The test failed on its thread", failure)
        End If
        Assert.Empty(unexpected)
        Assert.Equal(0, expected.Count)
        Dim errorLog As String = Path.Combine(Folder, "errlog.txt")
        Assert.False(File.Exists(errorLog), If(File.Exists(errorLog), File.ReadAllText(errorLog), ""))
    End Sub

    ''' <summary>The next message box is answered with the button of this text.</summary>
    Friend Sub Reply(ByVal button As String)
        Expect(Function() OpenMessageBox() IsNot Nothing, Sub() Click(OpenMessageBox(), button))
    End Sub

    ''' <summary>The next time the file dialog shows, this path is typed and Open or Save clicked;
    ''' with no path, Cancel is clicked.</summary>
    Friend Sub Choose(ByVal dialog As FileDialog, ByVal fileName As String)
        Expect(Function() DialogShown(dialog),
               Sub()
                   If fileName Is Nothing Then
                       Field(Of Button)(dialog, "cancelButton").PerformClick()
                       Return
                   End If
                   Field(Of ComboBox)(dialog, "fileNameComboBox").Text = fileName
                   Field(Of Button)(dialog, "openSaveButton").PerformClick()
               End Sub)
    End Sub

    ''' <summary>The next time the print dialog shows, its OK is clicked.</summary>
    Friend Sub Confirm(ByVal dialog As PrintDialog)
        Expect(Function() DialogShown(dialog), Sub() Field(Of Button)(dialog, "accept_button").PerformClick())
    End Sub

    ''' <summary>When a form of this type shows, the action runs on it.</summary>
    Friend Sub OnShown(Of T As Form)(ByVal action As Action(Of T))
        Expect(Function() Shown(Of T)() IsNot Nothing, Sub() action(Shown(Of T)()))
    End Sub

    ''' <summary>Raises a control's event as the user's key or click would.</summary>
    Friend Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {args})
    End Sub

    Friend Sub Press(ByVal target As Control, ByVal key As Keys)
        Raise(target, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Private Sub Expect(ByVal ready As Func(Of Boolean), ByVal act As Action)
        expected.Enqueue(New KeyValuePair(Of Func(Of Boolean), Action)(ready, act))
    End Sub

    Private Function StartTimer() As Windows.Forms.Timer
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
        Return timer
    End Function

    ''' <summary>A timer does not tick again while its own tick runs, so an answer runs with a timer
    ''' of its own for the modal loops it opens; and it is taken off the queue first.</summary>
    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        If expected.Count > 0 AndAlso expected.Peek().Key.Invoke() Then
            Nested(expected.Dequeue().Value)
        ElseIf OpenMessageBox() IsNot Nothing Then
            If failure Is Nothing Then
                Click(OpenMessageBox(), Nothing)
                unexpected.Add(Messages.Last())
            Else
                Nested(Sub() Click(OpenMessageBox(), OpenMessageBox().Controls.OfType(Of Button).First().Text.Replace("&", "")))
            End If
        ElseIf failure IsNot Nothing AndAlso Application.OpenForms.Cast(Of Form).Any(Function(f) f.Visible) Then
            ' The test has failed: the window in front is closed, so that the modal loops return.
            Nested(Sub() Application.OpenForms.Cast(Of Form).Last(Function(f) f.Visible).Close())
        End If
    End Sub

    Private Sub Nested(ByVal act As Action)
        Dim timer As Windows.Forms.Timer = StartTimer()
        Try
            act()
        Catch ex As Exception
            If failure Is Nothing Then failure = ex
            expected.Clear()
        Finally
            timer.Dispose()
        End Try
    End Sub

    Private Function Shown(Of T As Form)() As T
        Return TryCast(Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible), T)
    End Function

    Private Function OpenMessageBox() As Form
        Return Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
    End Function

    ''' <summary>Records the box's text and clicks the named button, or the first one.</summary>
    Private Sub Click(ByVal box As Form, ByVal button As String)
        Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
        Messages.Add(text)
        Dim buttons As List(Of Button) = box.Controls.OfType(Of Button).ToList()
        Dim target As Button = If(button Is Nothing, buttons.Last(), buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = button))
        If target Is Nothing Then
            unexpected.Add(text)
            target = buttons.Last()
        End If
        target.PerformClick()
    End Sub

    Private Function DialogShown(ByVal dialog As CommonDialog) As Boolean
        Dim form As Form = Field(Of Form)(dialog, "form", GetType(CommonDialog))
        Return form IsNot Nothing AndAlso form.Visible
    End Function

    Private Function Field(Of T)(ByVal owner As Object, ByVal name As String, Optional ByVal declaringType As Type = Nothing) As T
        Dim type As Type = If(declaringType, owner.GetType())
        While type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic) Is Nothing
            type = type.BaseType
        End While
        Return CType(type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(owner), T)
    End Function

    ''' <summary>Stores chemicals in the program's database, each as Name, CASNo, Manufacturer,
    ''' Location, Quantity and Per Unit.</summary>
    Friend Sub StoreChemicals(ParamArray ByVal chemicals()() As String)
        Using connection As New SqliteConnection("Data Source=" & Database)
            connection.Open()
            For Each chemical As String() In chemicals
                Using insert As New SqliteCommand("INSERT INTO HazPlan (Name, CASNo, Manufacturer, Location, Quantity, [Per Unit]) VALUES (?, ?, ?, ?, ?, ?)", connection)
                    For Each value As String In chemical
                        insert.Parameters.Add(New SqliteParameter With {.Value = value})
                    Next
                    insert.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>The chemicals stored in the program's database, one "Name|CASNo|...|Per Unit" line
    ''' each, in ID order.</summary>
    Friend Function StoredChemicals() As List(Of String)
        Dim rows As New List(Of String)
        Using connection As New SqliteConnection("Data Source=" & Database)
            connection.Open()
            Using query As New SqliteCommand("SELECT Name, CASNo, Manufacturer, Location, Quantity, [Per Unit] FROM HazPlan ORDER BY HazplanID", connection),
                  reader As SqliteDataReader = query.ExecuteReader()
                While reader.Read()
                    rows.Add(String.Join("|", Enumerable.Range(0, 6).Select(Function(i) reader(i).ToString())))
                End While
            End Using
        End Using
        Return rows
    End Function

    ''' <summary>The folder for the files the tests write; the last run's are removed first.</summary>
    Private ReadOnly scratch As String = RemoveScratch(Path.Combine(Path.GetTempPath(), "hazplan-tests"))

    Private Function RemoveScratch(ByVal folder As String) As String
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Return folder
    End Function

    ''' <summary>A new empty folder for the files a test writes.</summary>
    Friend Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(scratch, Guid.NewGuid().ToString("N"))).FullName
    End Function
End Module

''' <summary>Chemicals the tests store, import and expect, and the header line of a chemical sheet.</summary>
Friend Module Sample
    Friend ReadOnly Acetone As String() = {"Acetone", "67-64-1", "Acme", "Shop", "5 gal", "week"}
    Friend ReadOnly Diesel As String() = {"Diesel fuel", "68476-34-6", "Fuel Co", "Tank", "500 gal", "month"}
    Friend ReadOnly SheetHeader As String = String.Join(vbTab, {"Name", "CAS No.", "Manufacturer", "Location", "Quantity", "Per Unit"})
End Module

''' <summary>Opens the program's windows as the user reaches them.</summary>
Friend Module Program
    ''' <summary>Opens the plan editor through the intro window's button for the agency, runs the
    ''' steps in it, then closes it. Steps that change the plan end by expecting the question to
    ''' save the changes.</summary>
    Friend Sub InEditor(ByVal agency As String, ByVal steps As Action(Of hazplan.frmCollect))
        Ui.OnShown(Of hazplan.frmCollect)(
            Sub(editor)
                steps(editor)
                editor.Close()
            End Sub)
        Dim intro As hazplan.frmIntro = Ui.Forms.frmIntro
        intro.Show()
        If agency = "MSHA" Then intro.btnMSHA.PerformClick() Else intro.btnOSHA.PerformClick()
    End Sub

    ''' <summary>In the plan editor, opens the chemical list with its button, runs the steps in it,
    ''' and closes it with OK.</summary>
    Friend Sub InChemicalList(ByVal editor As hazplan.frmCollect, ByVal steps As Action(Of hazplan.frmChem))
        Ui.OnShown(Of hazplan.frmChem)(
            Sub(list)
                steps(list)
                list.btnOK.PerformClick()
            End Sub)
        editor.btnToChem.PerformClick()
    End Sub
End Module
