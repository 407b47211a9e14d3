' Runs the main entry window of a plan: it loads an agency-specific list of prompts, help texts,
' field labels and five group ranges, lets the user step through the answers, saves them to and
' reads them from a text file with one line per answer, and turns a boilerplate template with
' numbered markers into printed, previewed or written report lines. Answers live in the entries
' array; each handler that moves the selection first copies txtElement.Text back into
' entries(currentItem), and TextChanged does the same on every edit. Printing, preview and report
' writing each call getOneLine(True, ...) once to reset its static state and reopen the template,
' then pull one wrapped line per call until it returns False. Chemicals read from a saved plan are
' inserted into the HazPlan database under IDs checked against g_intDBID, which BuildIDArray fills
' at load.
Imports Mono.Data.Sqlite

Public Class frmCollect
    ''' <summary>
    ''' Upper bound of the entries array, so entries(sizeOfTables) has 46 slots, 0 to 45; getprompts
    ''' fills as many as the prompts file holds, and CancelCommon clears indexes 0 to 44.
    ''' </summary>
    Private Const sizeOfTables As Integer = 45
    ''' <summary>
    ''' StreamReader.Peek returns -1 when no character is left; the read loops also stop on 35, the
    ''' code of "#".
    ''' </summary>
    Private Const EOF As Integer = -1
    ''' <summary>
    ''' Index into entries of the answer shown in txtElement; it must change only after the old text
    ''' has been stored, because TextChanged writes into whatever slot it names.
    ''' </summary>
    Private currentItem As Integer = 0
    Private inhibitNav As Boolean = False
    Private dataDirty As Boolean = False
    Private textEntryDirty As Boolean = False
    Private chemEntryDirty As Boolean = False
    ''' <summary>
    ''' Both chemical print indexes are set back to 0 by the first call of getOneLine.
    ''' </summary>
    Friend chemPrintIndex As Integer
    Friend chemColIndex As Integer
    Private currentGroup As Integer = 0
    ''' <summary>
    ''' Width in characters at which getOneLine breaks a template line; a shorter line ending in CR
    ''' is cut at the CR instead.
    ''' </summary>
    Friend printedLineLength As Integer = 80
    ''' <summary>
    ''' startbold and endbold are put around each answer inserted for a "&lt;n&gt;" marker;
    ''' mnuWriteReport sets both to "" for plain text.
    ''' </summary>
    Friend startbold As String = ""
    Friend endbold As String = ""
    ''' <summary>
    ''' Appended to every line reportWriter writes.
    ''' </summary>
    Private rtfCRLF As String = ""
    Friend pageNum As Integer = 1 'Page number to be printed
    ''' <summary>
    ''' Chemical list as "||"-delimited text; it is copied into g_strTemp before each print run
    ''' because getOneLine consumes g_strTemp as it goes.
    ''' </summary>
    Friend Shared g_strChemicals As String
    ''' <summary>
    ''' Selects the appendix branch of getOneLine instead of the template branch.
    ''' </summary>
    Friend g_blnPrintingChems As Boolean = False
    Friend g_blnChemPrint1 As Boolean = False
    Friend g_blnChemPrint2 As Boolean = False
    Friend g_strTemp As String = ""
    ''' <summary>
    ''' Set by every TextChanged and cleared by each save path and by readfromdisk; SaveCommon asks
    ''' to save only while it is True.
    ''' </summary>
    Private g_blnChangesMade As Boolean = False
    ''' <summary>
    ''' g_blnFileOpen and g_strFileName are set by FileTitle and decide whether Revert re-reads that
    ''' file or starts a new plan.
    ''' </summary>
    Private g_blnFileOpen As Boolean = False
    Private g_strFileName As String = ""
    Private g_strTxtElement As String = ""
    ''' <summary>
    ''' Path used by Save; while it is "" a plain Save writes nothing and SaveCommon falls back to
    ''' Save As.
    ''' </summary>
    Private g_strOpenFileName As String = ""
    ''' <summary>
    ''' Last HazplanID tried by AddARecord; it only grows during the life of the form.
    ''' </summary>
    Friend g_intHazIDCount As Integer
    ''' <summary>
    ''' IDs already present in the HazPlan table, 5001 slots with 0 marking a free one; BuildIDArray
    ''' fills it and CheckHazID reads and appends to it.
    ''' </summary>
    Friend g_intDBID(5000) As Integer
    Friend g_blnFrmCollectClosing As Boolean = False

    ''' <summary>
    ''' One field of the plan: its prompt text, the user's answer and its help text.
    ''' </summary>
    Friend Structure oneEntry
        Dim prompt As String
        Dim item As String
        Dim help As String
    End Structure

    ''' <summary>
    ''' One group of fields: the label showing its name and the inclusive range first..last of
    ''' indexes into lstEntries.
    ''' </summary>
    Public Structure strRubric
        Dim str As System.Windows.Forms.Label
        Dim first As Integer
        Dim last As Integer
    End Structure

    Friend entries(sizeOfTables) As oneEntry
    Private Const intFormHeight As Integer = 550
    Private Const intFormWidth As Integer = 800
    Private rubric(5) As strRubric

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' The chemicals dialog is shown modally before the entry fields load when g_blnProgStart is
    ''' set, so that window is finished before this one fills.
    ''' </summary>
    Private Sub frmCollect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' app form size .. for this exercise, form size for all other programs is set externally
        Me.Width = intFormWidth
        Me.Height = intFormHeight
        If frmIntro.g_blnProgStart Then
            formChem.ShowDialog()
        End If

        ' LoadCommon assembles the array of values.
        ' As location translates to a name label object.  The data is stored
        ' as text box values

        ' 0 = data entry
        ' 1 = mssds
        ' 2 = labelling
        ' 3 = training
        ' 4 = other
        LoadCommon()
        ' The tab order is set after LoadCommon has filled the controls, and BuildIDArray runs
        ' last so g_intDBID is ready before any plan with chemicals is opened.
        SetTabOrder()
        BuildIDArray()
    End Sub

    Private Sub LoadCommon()
        Try
            ' The five group labels are tied to rubric slots 0 to 4 before getprompts writes their
            ' names and ranges from the prompts file.
            rubric(0).str = lblGrp1
            rubric(1).str = lblgrp2
            rubric(2).str = lblGrp3
            rubric(3).str = lblGrp4
            rubric(4).str = lblGrp5
            ' A new plan has no file yet: Save does nothing and Revert starts it again.
            g_strOpenFileName = ""
            g_blnFileOpen = False

            ' Assign all the array component values and set the
            ' starting array component and the data box contents
            If MainModule.Agency = "MSHA" Then
                lblAgency.Text = "MSHA Report"
                boilerplateFile = "MSHA.txt"
            Else
                lblAgency.Text = "OSHA Report"
                boilerplateFile = "OSHA.txt"
            End If
            ' getprompts must run first: showitem and chooseRubric index entries and lstEntries,
            ' which it fills.
            getprompts()
            showitem(0)
            ' Filling the group list selects its first item, which through
            ' lstSubEntries_SelectedIndexChanged also selects and shows that field.
            chooseRubric(0)
            txtElement.Text = entries(currentItem).item
            ' Setting the first group button raises CheckedChanged only if it was not already
            ' checked, so a reload of an open plan leaves the highlight as it was.
            rboGeneral.Checked = True
        Catch ex As Exception
            ' Errors are appended to errlog.txt in the program folder with a timestamp and then
            ' shown; the same pattern recurs in the methods below.
            Dim oFileStream2 As New IO.StreamWriter(Windows.Forms.Application.StartupPath & "\errlog.txt", True)
            Dim strError As String = "ERROR! error found in form load " & ex.Message
            oFileStream2.WriteLine(strError & " " & Now)
            oFileStream2.Close()
            MessageBox.Show(strError)
        End Try
    End Sub

    Private Sub getprompts()
        ' reads in the prompt names and stores in an array

        ' 5/00 changed functionality.  It is assumed
        ' that the location where an assignment is to occur is identified
        ' in the prompts file.  This comes ahead of the prompt text


        Dim strInFile As String
        Dim inLineCounter As Integer
        Dim oFileStream As IO.StreamReader
        Dim strLine As String = "Not Defined"
        Try
            If MainModule.Agency = "MSHA" Then
                strInFile = "MSHAPrompts.txt"
            Else
                strInFile = "OSHAPrompts.txt"
            End If
            ' The prompts file holds three lines per field (prompt, help, list label) until a line
            ' starting with "#", then one fixed-width line per group.
            oFileStream = New IO.StreamReader(Windows.Forms.Application.StartupPath & "\" & strInFile)

            inLineCounter = 0
            ' A new plan starts from empty fields: no label is listed twice and no answer on screen
            ' is carried into it.
            Me.txtElement.Text = ""
            Me.lstEntries.Items.Clear()
            ' A field's block may not start with "#", since that character at the start of a line
            ' ends the field section.
            While oFileStream.Peek() <> EOF And oFileStream.Peek() <> 35
                strLine = oFileStream.ReadLine
                If MainModule.TestRun Then
                    ' in the testing phase,use the following assignment to get all the right data into the entry fields
                    entries(inLineCounter).prompt = strLine
                    entries(inLineCounter).item = "Undefined" & inLineCounter
                Else
                    ' skip the location
                    entries(inLineCounter).prompt = strLine.Substring(strLine.IndexOf("~") + 1)
                    entries(inLineCounter).item = ""
                End If

                strLine = oFileStream.ReadLine
                entries(inLineCounter).help = strLine
                strLine = oFileStream.ReadLine
                ' The third line of each block is the label shown in lstEntries, at the same index
                ' as the field's entries slot.
                Me.lstEntries.Items.Add(strLine)
                inLineCounter += 1
            End While
            inLineCounter = 0
            ' The "#" separator line is read and dropped before the group lines.
            strLine = oFileStream.ReadLine
            While oFileStream.Peek() <> EOF
                strLine = oFileStream.ReadLine
                ' Each group line is fixed-width: characters 1 to 19 are the label, 21 to 26 the
                ' first field index and 27 to 32 the last; a line shorter than 33 characters makes
                ' Substring throw and lands in the general handler.
                rubric(inLineCounter).str.Text = strLine.Substring(1, 19)
                rubric(inLineCounter).first = CType(strLine.Substring(21, 6), Integer)
                rubric(inLineCounter).last = CType(strLine.Substring(27, 6), Integer)
                inLineCounter += 1
            End While

            oFileStream.Close()
            oFileStream.Dispose()

        Catch ex As System.UnauthorizedAccessException
            MessageBox.Show("Invalid file specification", "Warning!!!" & ex.Message)
            Exit Sub
        Catch ex As System.IO.EndOfStreamException
            MessageBox.Show("Error - End of stream in getprompts " & ex.Message)
            Exit Sub
        Catch ex As Exception
            Dim oFileStream2 As New IO.StreamWriter(Windows.Forms.Application.StartupPath & "\errlog.txt", True)

            Dim strError As String = "ERROR! error found in getprompts " & inLineCounter & " " & strLine & ex.Message
            oFileStream2.WriteLine(strError & " " & Now)
            oFileStream2.Close()
            MessageBox.Show(strError)

            Exit Sub
        End Try


    End Sub


    ''' <summary>
    ''' Shows field i from entries; setting lstEntries.SelectedIndex to a new value raises
    ''' lstEntries_SelectedIndexChanged, which stores the current text and calls navigate, so
    ''' currentItem already points at i when the text box is set below.
    ''' </summary>
    Private Sub showitem(ByVal i As Integer)
        ' displays the prompt for the item,  the current value of it and then 
        ' instructions and/or feedback if the value did not come under the 
        ' validation routine

        ' this routine may also need to populate the combo boxes if the 
        'data is bound

        lstEntries.SelectedIndex = i

        Dim entryindex As Integer
        entryindex = i
        lblPrompt.Text = entries(entryindex).prompt
        ' Assigning Text raises TextChanged, which copies the same value back into
        ' entries(currentItem) and sets g_blnChangesMade.
        txtElement.Text = entries(entryindex).item
        lblHelp.Text = entries(entryindex).help
        textEntryDirty = False
    End Sub

    ''' <summary>
    ''' Moves to field toIndex; any index outside the loaded list is ignored, so stepping past the
    ''' last field or before the first does nothing.
    ''' </summary>
    Private Sub navigate(ByVal toIndex As Integer)
        Try
            If toIndex >= lstEntries.Items.Count Or toIndex < 0 Then
                Exit Sub
            End If
            lstEntries.SelectedIndex = toIndex  ' this may not be necessary
            ' currentItem is updated before showitem so the TextChanged raised while showing the
            ' new answer is stored into the new slot, not the old one.
            currentItem = toIndex
            showitem(currentItem)
            txtElement.Focus()
            g_strTxtElement = txtElement.Text
        Catch ex As Exception
            Dim oFileStream2 As New IO.StreamWriter(Windows.Forms.Application.StartupPath & "\errlog.txt", True)
            Dim strError As String = "ERROR! error found in Navigate " & ex.Message
            oFileStream2.WriteLine(strError & " " & Now)
            oFileStream2.Close()
            MessageBox.Show(strError)
        End Try
    End Sub


    ''' <summary>
    ''' With blnSaveAs it asks for a path, remembers it and writes there; without it, it writes to
    ''' the remembered path and does nothing if there is none.
    ''' </summary>
    Private Sub writeToDisk(ByVal selection As String, ByVal blnSaveAs As Boolean)
        Dim strWriter As System.IO.StreamWriter
        Try

            If blnSaveAs Then
                With Me.SaveFileDialog1
                    .Title = "Save As"
                    .Filter = "Report files *.rpt|*.rpt|Data Files *.dta|*.dta|spreadsheet files *.csv|*.csv|all specifications *.*|*.*"
                    .InitialDirectory = MainModule.fileFolder
                    ' Filter index 2 preselects the .dta entry of the filter list, the type
                    ' readfromdisk looks for.
                    .FilterIndex = 2
                    Dim intResult As DialogResult = .ShowDialog
                    If intResult = Windows.Forms.DialogResult.OK Then
                        If Not .FileName = "" Then
                            g_strOpenFileName = .FileName
                            strWriter = New System.IO.StreamWriter(.FileName)
                            WriteDiskCommon(strWriter, selection, .FileName)
                        End If
                        ' FileTitle is given the full path here, which contains a directory
                        ' separator as FileTitle needs.
                        FileTitle(.FileName, g_strOpenFileName)
                    Else
                        'user is exiting the dialog
                        Exit Sub
                    End If
                End With
            Else
                If Not g_strOpenFileName = "" Then
                    Dim intPos As Integer = g_strOpenFileName.LastIndexOf(IO.Path.DirectorySeparatorChar)
                    ' The title keeps its leading separator, the form FileTitle expects.
                    Dim strTitle As String = g_strOpenFileName.Substring(intPos, g_strOpenFileName.Length - intPos)
                    strWriter = New System.IO.StreamWriter(g_strOpenFileName)
                    FileTitle(strTitle, g_strOpenFileName)
                    WriteDiskCommon(strWriter, selection, g_strOpenFileName)
                End If
            End If

        Catch ex As System.UnauthorizedAccessException
            MessageBox.Show("Invalid file specification", "Warning!!!")
        Catch ex As Exception
            Dim oFileStream2 As New IO.StreamWriter(Windows.Forms.Application.StartupPath & "\errlog.txt", True)
            Dim strError As String = "ERROR! error found in writetodisk " & ex.Message
            oFileStream2.WriteLine(strError & " " & Now)
            oFileStream2.Close()
            MessageBox.Show(strError)
            If Not strWriter Is Nothing Then
                strWriter.Close()
                strWriter.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Writes the plan text as the agency name, then one line per answer, then "#end of text", the
    ''' layout ReadCont reads back.
    ''' </summary>
    Private Sub WriteDiskCommon(ByVal strWriter As System.IO.StreamWriter, ByVal selection As String, ByVal strTheFileName As String)
        Try
            ' automatically writes out MSHA or OSHA now
            If selection = "all" Or selection = "text" Then
                strWriter.WriteLine(MainModule.Agency)
                Dim element As oneEntry
                ' The loop stops at the first slot whose answer is Nothing, which getprompts
                ' leaves in every slot past the fields it loaded.
                For Each element In entries
                    If element.item Is Nothing Then Exit For
                    ' Mono's TextBox ends its lines with LF alone; they are written as the CRLF that the
                    ' encoding below turns into "||".
                    element.item = element.item.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
                    ' clean up the text beingwritten to disk
                    ' fisrt, if text has a line ending on it,get rid of it
                    ' the problem was drawing as much text into the pre-printed 
                    ' lines as it could.  If a return was in it, it would too.
                    If element.item.Length > 2 Then
                        If element.item.Substring(element.item.Length - 2, 2) = vbCrLf Then
                            element.item = element.item.Substring(0, element.item.Length - 2)
                        End If
                        Dim i As Integer
                        ' Replacing a CRLF with "||" keeps the length the same, so the loop bound
                        ' fixed at the start stays valid; "a" CRLF "b" is written as "a||b".
                        For i = 0 To element.item.Length - 2
                            If element.item.Substring(i, 2) = vbCrLf Then
                                element.item = element.item.Substring(0, i) & "||" & element.item.Substring(i + 2)
                            End If
                        Next
                    End If
                    strWriter.WriteLine(element.item)
                Next

                strWriter.WriteLine("#end of text")
                ' When chemicals are listed the writer is closed first, which flushes the text
                ' lines, and the same path is handed to formChem.WriteSpreadData.
                If formChem.colChem.Count > 0 Then
                    strWriter.Close()
                    strWriter.Dispose()
                    formChem.WriteSpreadData(strTheFileName)
                End If
            End If

            strWriter.Close()
            strWriter.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub mnuGetExisting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGetExisting.Click
        ' ReadCont fills entries without touching the text box, so the answer of the current field
        ' is shown again after the read.
        readfromdisk("all")
        txtElement.Text = entries(currentItem).item

    End Sub

    ''' <summary>
    ''' Reads a file in WriteDiskCommon's layout back into entries, then passes any chemical lines
    ''' after the text to ReadChems.
    ''' </summary>
    Private Sub ReadCont(ByVal strFileName As String, ByVal selection As String)
        Dim i As Integer
        Dim strFileReader As IO.StreamReader
        Dim j As Integer
        Dim strLine As String
        Try

            strFileReader = New IO.StreamReader(strFileName)



            If selection = "all" Or selection = "text" Then

                'collect text data
                ' there should be no more than four or five lines
                ' for each entries element.  They should be taken up to
                ' and not including the line that reads '#end of text"
                i = 0
                strLine = strFileReader.ReadLine
                ' The first line must equal the current Agency; any other agency name is refused
                ' as incompatible, and a line that is neither agency is taken as a file of another
                ' kind.
                If Not strLine = Agency Then
                    If Not strLine = "OSHA" And Not strLine = "MSHA" Then
                        MessageBox.Show("Cannot open chemical file from this page!", "Notice!")
                        strFileReader.Close()
                        strFileReader.Dispose()
                        Exit Sub
                    Else
                        MessageBox.Show("This file was created for " & strLine & " but you have elected to create a report for " & Agency & ".  The two are incompatible.  Please begin again.", "Notice!")
                        strFileReader.Close()
                        strFileReader.Dispose()
                        Exit Sub
                    End If
                End If
                Dim intPos As Integer = strFileName.LastIndexOf(IO.Path.DirectorySeparatorChar)
                ' The title keeps its leading separator; FileTitle's LastIndexOf then finds it at
                ' 0. "C:\plans\site.dta" gives "\site.dta".
                Dim strTitle As String = strFileName.Substring(intPos, strFileName.Length - intPos)
                g_strOpenFileName = strFileName
                FileTitle(strTitle, strFileName)
                ' Answers are read until a line starting with "#" (normally "#end of text") or the
                ' end of the file, in the order they were written.
                While strFileReader.Peek() <> 35 And strFileReader.Peek <> EOF
                    strLine = strFileReader.ReadLine
                    If strLine.Length > 2 Then
                        ' "||" and CRLF are both two characters, so the line's length and the loop
                        ' bound stay the same; "a||b" becomes "a" CRLF "b".
                        For j = 0 To strLine.Length - 2
                            If strLine.Substring(j, 2) = "||" Then
                                strLine = strLine.Substring(0, j) & vbCrLf & strLine.Substring(j + 2)
                            End If
                        Next
                    End If
                    entries(i).item = strLine
                    If i = 0 Then
                        ' store this element
                        g_strTxtElement = strLine
                    End If

                    i += 1
                End While

                ' The "#" line that stopped the loop is read here and must be the end-of-text
                ' marker for the chemical section to be read.
                strLine = strFileReader.ReadLine
                If strLine = "#end of text" Then
                    strLine = strFileReader.ReadLine
                    If strLine Is Nothing Then
                        'eof reached.  clean up
                        strFileReader.Close()
                        strFileReader.Dispose()
                    ElseIf strLine.StartsWith("Name") Then
                        ReadChems(strFileReader)
                    End If
                End If

            End If

        Catch ex As System.UnauthorizedAccessException
            MessageBox.Show("Invalid file specification", "Warning")
            strFileReader.Close()
            strFileReader.Dispose()
            Exit Sub
        Catch ex As System.IO.EndOfStreamException
            strFileReader.Close()
            strFileReader.Dispose()
            Exit Sub
        Catch ex As Exception
            Dim oFileStream2 As New IO.StreamWriter(Windows.Forms.Application.StartupPath & "\errlog.txt", True)
            Dim strError As String = "ERROR! error found in read from disk -- " & ex.Message
            oFileStream2.WriteLine(strError & " " & Now)
            MessageBox.Show(strError)
            oFileStream2.Close()
            If Not strFileReader Is Nothing Then
                strFileReader.Close()
                strFileReader.Dispose()
            End If
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Shows an open dialog for .dta files and reads the chosen file with ReadCont; a cancelled
    ''' dialog reads nothing.
    ''' </summary>
    Private Sub readfromdisk(ByVal selection As String)
        Try
            With Me.OpenFileDialog1
                .Title = "Retrieve specifications"
                .Filter = "Data files (*.dta)|*.dta|All files (*.*)|*.*"
                .InitialDirectory = MainModule.fileFolder
                .FilterIndex = 1
                Dim intResult As DialogResult = .ShowDialog
                If intResult = Windows.Forms.DialogResult.OK Then
                    If Not .FileName = "" Then
                        ReadCont(.FileName, selection)
                    End If
                End If
            End With

            ' The changes flag is cleared whether or not a file was read.
            g_blnChangesMade = False


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the window caption to the file name taken from strName and records the full path for
    ''' Revert; strName must contain a directory separator, since otherwise LastIndexOf gives -1 and
    ''' Substring throws.
    ''' </summary>
    Friend Sub FileTitle(ByVal strName As String, ByVal strNameFullPath As String)
        Dim intPos As Integer = strName.LastIndexOf(IO.Path.DirectorySeparatorChar)

        Dim strTitle As String = strName.Substring(intPos, strName.Length - intPos)

        formCollect.Text = "NORBETOR HazComWriter -- " & strTitle

        g_blnFileOpen = True
        g_strFileName = strNameFullPath


    End Sub

    ''' <summary>
    ''' Returns the first tab-separated field of s with spaces trimmed and removes it and its tab
    ''' from s through ByRef; " CO2 " TAB "12" returns "CO2" and leaves "12" in s.
    ''' </summary>
    Public Shared Function extract(ByRef s As String) As String
        Dim i As Integer = 0
        Try

            ' An empty s gives the literal text "is empty", not "".
            If s.Length = 0 Then
                extract = "is empty"
                Exit Function
            End If
            i = s.IndexOf(vbTab)
            ' A tab at position 0 does not count as a separator: the whole string, trimmed of
            ' spaces, is returned and s is left as it was.
            If i > 0 Then
                extract = s.Substring(0, i).TrimEnd(" "c).TrimStart(" "c)
                s = s.Substring(i + 1)
            Else
                extract = s.TrimEnd(" "c).TrimStart(" "c)
            End If

            Return extract

        Catch ex As Exception
            Dim oFileStream As New IO.StreamWriter(Windows.Forms.Application.StartupPath & "\errlog.txt", True)
            Dim strError As String = "ERROR! error found in Extract " & ex.Message
            oFileStream.WriteLine(strError & " " & Now)
            oFileStream.Close()
            MessageBox.Show(strError)
            Return s.TrimEnd(" "c).TrimStart(" "c)
        End Try

    End Function

    ''' <summary>
    ''' The call with firstcall True resets the static state, reopens the template and returns False
    ''' with no line; each later call puts one printable line in theLine and returns True, or False
    ''' when that line is the last.
    ''' </summary>
    Friend Function getOneLine(ByVal firstcall As Boolean, ByRef theLine As String) As Boolean
        ' returns boolean value if all data is returned
        ' alternative is that lack of data is coded as a return of ""
        ' ""  in theString

        ' static means stay in memory
        ' use local function to get one line of text , not necessarily the 
        ' actual document line but the printed (delimiter selected) 
        ' line.  Cycles through strings extracting delimited text

        ' contained in boilerplate is text to be bolded and text markers
        ' <13>  is indicating first line of entry 13.

        Static intPageNumStr As Integer
        Static blnChems As Boolean = False
        Static blnEntireFile As Boolean = False
        Static str As String
        Static textFileReader As IO.StreamReader

        Try
            If firstcall = True Then
                intPageNumStr = 1
                pageNum = 1
                chemPrintIndex = 0
                chemColIndex = 0
                blnChems = False
                g_blnChemPrint1 = False
                g_blnChemPrint2 = False
                str = ""

                ' open the boilerplate file; a run that stopped early left the last one open
                If textFileReader IsNot Nothing Then textFileReader.Close()
                Dim startupPath As String = System.Windows.Forms.Application.StartupPath
                startupPath = startupPath & "\"
                startupPath = startupPath & MainModule.boilerplateFile
                ' The template file is read from the program folder using boilerplateFile, which
                ' LoadCommon sets.
                textFileReader = New IO.StreamReader(startupPath)
                blnEntireFile = False

                Return False
            End If


            getOneLine = True

            If g_blnPrintingChems = False Then
                Dim strLeader As String
                ' the text preceding the token
                Dim strTrailer As String
                ' the text after the entire name

                Dim strPunctutationMark As String
                Dim intNum As Integer
                ' convert index number to integer
                Dim intFirstPrtCode As Integer
                ' index number of first character inside <> block
                Dim intSecondPrtCode As Integer
                ' index number following last character inside <> block
                Dim intAssignmentSpot As Integer
                ' index of first character in str
                Dim strPrtCode As String
                ' the information in between < and > signs
                If blnChems = False Then
                    ' just write out boilerplate
                    ' boilerplate file should be open by this time.
                    strTrailer = ""
                    strLeader = ""
                    ' The characters after which a long line may be broken; the space is among
                    ' them.
                    strPunctutationMark = ".,; :""-_)%?"
                    ' str holds the unprinted rest of the current template line; only when it is
                    ' used up is the next file line read.
                    If str.Length = 0 Then
                        str = textFileReader.ReadLine
                        ' The "#chemicals" line, or the reader being at its end after this read,
                        ' switches to the chemical list; the line just read is replaced by a rule
                        ' line.
                        If str = "#chemicals" Or textFileReader.Peek() = EOF Then
                            blnChems = True
                            textFileReader.Close()
                            textFileReader.Dispose()
                            theLine = "       ---------------------------------    "
                            Return True
                        End If
                    End If
                    While True
                        ' this embedded loop may not be necessary if the program will always
                        ' stop first on a return
                        intFirstPrtCode = str.IndexOf("<")
                        ' Only the first "<" and the first ">" are used each pass; the search
                        ' starts again from the line's start, so a marker inside an inserted
                        ' answer is examined as well.
                        intSecondPrtCode = str.IndexOf(">")
                        ' find the locations
                        If intFirstPrtCode >= 0 And intSecondPrtCode >= 0 Then
                            ' if found, in theory they both should be
                            ' collect after >
                            If intSecondPrtCode <= str.Length - 1 Then
                                strTrailer = str.Substring(intSecondPrtCode + 1)
                            End If
                            ' collect before <
                            If intFirstPrtCode > 0 Then
                                strLeader = str.Substring(0, intFirstPrtCode)
                            End If
                            ' collect the code
                            strPrtCode = str.Substring(intFirstPrtCode + 1, intSecondPrtCode - intFirstPrtCode - 1)
                            ' find the bolded text and place around it.
                            If strPrtCode = "dateTime" Then
                                ' take the string.  insert date
                                str = strLeader & Now.Date & strTrailer
                            Else
                                ' Any other marker must be a number and is replaced by that
                                ' field's answer: "Plan for <3>." with entries(3).item "Acme"
                                ' gives "Plan for Acme." when the bold strings are empty; a
                                ' non-numeric marker throws and ends the run through the handler
                                ' below.
                                intNum = CType(strPrtCode, Integer)
                                ' Mono's TextBox ends lines with LF alone; the line break below looks for CRLF.
                                str = strLeader & startbold & entries(intNum).item.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf) & endbold & strTrailer
                            End If
                        Else
                            ' With a "<" but no ">", as an answer may hold, the rest is plain text.
                            Exit While
                        End If
                        ' Each pass replaces one token; the loop repeats until no "<" remains in
                        ' the line or no ">" does.
                        If str.IndexOf("<") < 0 Then
                            Exit While
                        End If
                    End While

                    ' The search is for CR alone, and the cut below skips two characters for its
                    ' CRLF; answers were normalized to CRLF when inserted.
                    intAssignmentSpot = str.IndexOf(vbCr)
                    ' look for a line shorter than printedLineLength
                    If intAssignmentSpot > 0 And intAssignmentSpot < Me.printedLineLength Then
                        theLine = str.Substring(0, intAssignmentSpot)
                        ' string starting after the carriage return character
                        str = str.Substring(intAssignmentSpot + 2)
                    ElseIf str.Length > Me.printedLineLength Then
                        ' Scanning starts at index 79 and goes backward to the nearest break
                        ' character; with a space at 75 and none after it, the first 76 characters
                        ' are printed and the rest stays in str.
                        intAssignmentSpot = Me.printedLineLength - 1
                        While strPunctutationMark.IndexOf(str.Substring(intAssignmentSpot, 1)) < 0 And intAssignmentSpot > 0
                            ' find a period, comma, semicolon or a colon
                            ' work from last index backward-
                            ' if no punctuation mark is found the first time,
                            ' pick the next possible line length break leaving the word to end on the next line
                            intAssignmentSpot -= 1
                        End While
                        theLine = str.Substring(0, intAssignmentSpot + 1)
                        str = str.Substring(intAssignmentSpot + 1)
                    Else
                        ' the entire line is less than the line length
                        theLine = str
                        str = ""
                    End If

                End If

                If blnChems Then
                    Dim tempStr As String = ""
                    ' With no chemicals the line says so and False ends the run.
                    If g_strTemp = vbNullString Then
                        theLine = "No chemicals were listed."
                        getOneLine = False
                        ' return false so this will be the last line printed
                        Exit Function
                    End If
                    ' The list is consumed one "||"-delimited item per call: "A||B||" gives "A"
                    ' with True and leaves "B||", then gives "B" with False.
                    Dim intFirstPos As Integer = g_strTemp.IndexOf("||")
                    Dim intLastPos As Integer = g_strTemp.LastIndexOf("||")
                    If intFirstPos > -1 Then
                        tempStr = g_strTemp.Substring(0, intFirstPos)
                        theLine = tempStr
                        g_strTemp = g_strTemp.Substring(intFirstPos + 2, g_strTemp.Length - (intFirstPos + 2))
                    End If
                    Dim blnCond As Boolean = True
                    If intFirstPos < 0 Or intLastPos < 0 Then
                        blnCond = False
                    End If
                    ' A single remaining "||", or none at all, makes this the last line; with
                    ' none, theLine is left as the caller passed it.
                    If intFirstPos = intLastPos Or Not blnCond Then
                        getOneLine = False
                    Else
                        getOneLine = True
                    End If
                    Exit Function
                End If

            Else
                'Appendix A Chemical List begins
                Dim tempstr As String = ""
                ' The appendix branch returns its heading on the first call and "#chemicals" on
                ' the second, tracked by the two print flags, before any chemical.
                If g_blnChemPrint1 = False And g_blnChemPrint2 = False Then
                    g_blnChemPrint1 = True
                    theLine = "Appendix A  Hazardous Chemicals List"
                    getOneLine = True
                    Exit Function
                ElseIf g_blnChemPrint1 = True And g_blnChemPrint2 = False Then
                    g_blnChemPrint2 = True
                    theLine = "#chemicals"
                    getOneLine = True
                    Exit Function
                End If
                If g_strTemp = vbNullString Then
                    theLine = "No chemicals were listed."
                    getOneLine = False
                    ' return false so this will be the last line printed
                    Exit Function
                End If
                Dim intFrstPos As Integer = g_strTemp.IndexOf("||")
                Dim intLstPos As Integer = g_strTemp.LastIndexOf("||")
                If intFrstPos > -1 Then
                    tempstr = g_strTemp.Substring(0, intFrstPos)
                    theLine = tempstr
                    g_strTemp = g_strTemp.Substring(intFrstPos + 2, g_strTemp.Length - (intFrstPos + 2))
                End If
                Dim blnConditional As Boolean = True
                If intFrstPos < 0 Or intLstPos < 0 Then
                    ' last || and first || may coincide if review has
                    ' finished
                    blnConditional = False
                    ' Both flags are cleared when no delimiter is left, so the next appendix run
                    ' begins with the heading again.
                    g_blnChemPrint1 = False
                    g_blnChemPrint2 = False
                End If
                If intFrstPos = intLstPos Or Not blnConditional Then
                    getOneLine = False
                Else
                    getOneLine = True
                End If
                Exit Function

            End If

            ' Template lines reach this point and return the True set above.
            intPageNumStr += 1


        Catch ex As Exception
            Dim oFileStream As New System.IO.StreamWriter(Windows.Forms.Application.StartupPath & "\errlog.txt", True)
            Dim strError As String = "ERROR! error found in getOneLine " & ex.Message
            oFileStream.WriteLine(strError & " " & Now)
            oFileStream.Close()
            MessageBox.Show(strError)
            ' The line that failed would fail again on the next call, so the run ends here.
            getOneLine = False
        End Try
    End Function

    Private Sub mnuPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPreview.Click, ToolStripButton1.Click
        ' reinitialize the value beingpassed by references
        g_strTemp = g_strChemicals
        Try
            Dim strFirstValue As String = ""
            ' The reset must come before the preview opens, since the preview raises PrintPage,
            ' which pulls lines with getOneLine(False, ...).
            getOneLine(True, strFirstValue) ' initialize values in the getOneLine function


            ppvd.Document = prdoc
            ppvd.ShowDialog()
        Catch ex As Exception

            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintCommon()
    End Sub

    Private Sub PrintCommon()
        Try
            If PrintDialog2.ShowDialog() = DialogResult.OK Then
                ' The copy and the reset happen only after the user accepts the print dialog, so a
                ' cancelled dialog leaves the state of the last run.
                g_strTemp = g_strChemicals
                Dim strFirstValue As String = ""
                getOneLine(True, strFirstValue) ' initialize values in the getOneLine function

                ' Mono leaves a preview's controller on the document, and the dialog's OK wraps it.
                prdoc.PrintController = New System.Drawing.Printing.StandardPrintController
                prdoc.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the report lines to a file the user picks, after the same refill and reset of
    ''' getOneLine used for printing.
    ''' </summary>
    Private Sub reportWriter(ByVal bolded As String)
        Dim oStream As IO.StreamWriter
        Dim str As String = ""
        Try
            g_strTemp = g_strChemicals
            getOneLine(True, str)

            With Me.SaveFileDialog1
                .Title = "Save all specifications"
                .Filter = "Report files *.rpt|*.rpt|Data Files *.dta|*.dta|spreadsheet files *.csv|*.csv|all specifications *.*|*.*"
                .InitialDirectory = MainModule.fileFolder
                .FilterIndex = 1
                Dim intResult As DialogResult = .ShowDialog
                If Not intResult = System.Windows.Forms.DialogResult.OK Then Exit Sub
                If Me.SaveFileDialog1.FileName = "" Then
                    Exit Sub
                End If
                ' this is the information that will be reported


                str = Me.SaveFileDialog1.FileName
                oStream = New IO.StreamWriter(.FileName)

                ' Every line returned with True is written in the loop, and the final line,
                ' returned with False, is written after it.
                While (getOneLine(False, str))
                    oStream.WriteLine(str & rtfCRLF)
                End While
                oStream.WriteLine(str & rtfCRLF)

                startbold = ""
                endbold = ""
                rtfCRLF = ""
                If Not startbold = "" Then
                    oStream.WriteLine("}")
                End If
                oStream.Close()
                oStream.Dispose()
            End With
        Catch ex As Exception
            Dim oFileStream2 As New IO.StreamWriter(Windows.Forms.Application.StartupPath & "\errlog.txt", True)
            Dim strError As String = "ERROR! error found in mnuWriteReport " & ex.Message
            oFileStream2.WriteLine(strError & " " & Now)
            oFileStream2.Close()
            MessageBox.Show(strError)
            If Not oStream Is Nothing Then
                oStream.Close()
                oStream.Dispose()
            End If
        End Try
    End Sub

    Private Sub mnuQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuit.Click
        ' SaveCommon clears g_blnChangesMade, so the Closing handler's own call to it does not ask
        ' a second time.
        SaveCommon()

        ' Closing this window ends the program through frmCollect_Closing.
        Me.Close()
    End Sub

    Private Sub lstEntries_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstEntries.SelectedIndexChanged
        ' the actual use of this list box is to position to a element to begin edit
        entries(currentItem).item = txtElement.Text
        navigate(lstEntries.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Gives all five group buttons the normal colors before the selected one is highlighted.
    ''' </summary>
    Private Sub setRBODefaults()
        Me.rboGeneral.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Control)
        Me.rboGeneral.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.MenuText)
        Me.rboMSSDS.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Control)
        Me.rboMSSDS.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.MenuText)
        Me.rboLabeling.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Control)
        Me.rboLabeling.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.MenuText)
        Me.rboTraining.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Control)
        Me.rboTraining.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.MenuText)
        Me.rboOther.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Control)
        Me.rboOther.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.MenuText)
    End Sub

    ''' <summary>
    ''' CheckedChanged is raised both for the button that becomes checked and for the one that is
    ''' cleared; each time the answer is stored and the checked button's group is shown.
    ''' </summary>
    Private Sub rboChoices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rboGeneral.CheckedChanged, rboMSSDS.CheckedChanged, rboLabeling.CheckedChanged, rboTraining.CheckedChanged, rboOther.CheckedChanged
        ' scroll through the subentries list and set values of 
        ' listbox and entering radio button react to choosing the radio button
        ' entries are to the entry array
        entries(currentItem).item = txtElement.Text

        setRBODefaults()
        Dim intGroup As Integer
        ' The buttons map to groups 0 to 4 in this order, matching rubric and SelectRadioButton.
        If Me.rboGeneral.Checked = True Or Me.rboMSSDS.Checked = True Or Me.rboLabeling.Checked = True Or Me.rboTraining.Checked = True Or Me.rboOther.Checked = True Then
            If Me.rboGeneral.Checked = True Then
                intGroup = 0
                Me.rboGeneral.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Highlight)
                Me.rboGeneral.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Window)
            ElseIf Me.rboMSSDS.Checked = True Then
                intGroup = 1
                Me.rboMSSDS.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Highlight)
                Me.rboMSSDS.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Window)
            ElseIf Me.rboLabeling.Checked = True Then
                intGroup = 2
                Me.rboLabeling.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Highlight)
                Me.rboLabeling.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Window)
            ElseIf Me.rboTraining.Checked = True Then
                intGroup = 3
                Me.rboTraining.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Highlight)
                Me.rboTraining.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Window)
            ElseIf Me.rboOther.Checked = True Then
                intGroup = 4
                Me.rboOther.BackColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Highlight)
                Me.rboOther.ForeColor = Drawing.Color.FromKnownColor(Drawing.KnownColor.Window)
            End If
        Else
            ' get the tag of the sender
            intGroup = CType(CType(sender, Label).Tag, Integer)
        End If
        chooseRubric(intGroup)

    End Sub


    ''' <summary>
    ''' Copies the labels lstEntries(first) to lstEntries(last) of a group into lstSubEntries; an
    ''' index above 4 leaves that list empty.
    ''' </summary>
    Private Sub chooseRubric(ByVal index As Integer)
        ' load values from rubric to lstSubEntries 
        Dim i As Integer
        lstSubEntries.Items.Clear()
        If index > 4 Then
            Exit Sub    ' don't do anything if value is out of range
        End If
        For i = rubric(index).first To rubric(index).last
            lstSubEntries.Items.Add(lstEntries.Items(i))
        Next

        ' Selecting the first item raises lstSubEntries_SelectedIndexChanged, which moves to that
        ' field, so a group's range must hold at least one field or this assignment throws;
        ' currentGroup is still the old group during that chain.
        lstSubEntries.SelectedIndex = 0    ' the first index location
        currentGroup = index

    End Sub


    Private Sub lstSubEntries_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSubEntries.SelectedIndexChanged
        entries(currentItem).item = txtElement.Text
        ' The field is found by its label text through IndexOf, so two fields with the same label
        ' would both lead to the first one.
        lstEntries.SelectedIndex = lstEntries.Items.IndexOf(lstSubEntries.SelectedItem)
    End Sub

    ''' <summary>
    ''' Steps the group list forward; at the end of a group it opens the next one at its first
    ''' field, and after group 4 it offers the chemicals dialog.
    ''' </summary>
    Private Sub Next_DownCommon()
        ' move from the sub ent and elements lists

        'if subindex is < lstSubEntries.Items.Count -1 increment it another notch

        'assign the current value of the data entry field to its location in the entries array
        entries(currentItem).item = txtElement.Text

        Dim intOldSelection As Integer = lstSubEntries.SelectedIndex
        If intOldSelection < lstSubEntries.Items.Count - 1 Then
            lstSubEntries.SelectedIndex += 1
        Else
            ' reached end of list
            'if not at the last rubric head list, increment the rubric and invoke a new sub element list
            ' with the first item selected
            If currentGroup <= 3 Then
                chooseRubric(currentGroup + 1)
                ' Checking the button raises rboChoices_Click, which stores the answer and builds
                ' the same group list again before its first item is selected.
                SelectRadioButton(currentGroup)
                lstSubEntries.SelectedIndex = 0
            Else
                Dim intanswer As DialogResult = MessageBox.Show("This is the end of the entry section.  Do you want to continue to the chemicals page?", "Advisory", MessageBoxButtons.YesNo)
                If intanswer = MsgBoxResult.Yes Then
                    formChem.ShowDialog()
                End If
            End If

        End If
    End Sub

    Private Sub SelectRadioButton(ByVal intThis As Integer)
        If intThis = 0 Then
            Me.rboGeneral.Checked = True
        ElseIf intThis = 1 Then
            Me.rboMSSDS.Checked = True
        ElseIf intThis = 2 Then
            Me.rboLabeling.Checked = True
        ElseIf intThis = 3 Then
            Me.rboTraining.Checked = True
        ElseIf intThis = 4 Then
            Me.rboOther.Checked = True
        Else
            MessageBox.Show("Out of range!")
        End If
    End Sub

    ''' <summary>
    ''' Steps back within the group list or to the last field of the previous group; at the first
    ''' field of group 0 it only stores the answer.
    ''' </summary>
    Private Sub Back_UpCommon()
        entries(currentItem).item = txtElement.Text
        If lstSubEntries.SelectedIndex > 0 Then
            lstSubEntries.SelectedIndex -= 1
        ElseIf currentGroup > 0 Then
            chooseRubric(currentGroup - 1)
            SelectRadioButton(currentGroup)
            lstSubEntries.SelectedIndex = lstSubEntries.Items.Count - 1
        End If

    End Sub

    ''' <summary>
    ''' Every edit, and every assignment by code, writes the text straight into entries(currentItem)
    ''' and marks the plan changed.
    ''' </summary>
    Private Sub txtElement_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElement.TextChanged
        entries(currentItem).item = txtElement.Text
        g_blnChangesMade = True
    End Sub

    Private Sub frmCollect_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        SaveCommon()
        g_blnFrmCollectClosing = True
        ' Closing this window closes frmIntro as well.
        frmIntro.Close()
    End Sub

    Private Sub mnuHowToTell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHowToTell.Click
        Dim strHomeDirectory As String = Windows.Forms.Application.StartupPath & "\"

        Dim strHelpFile As String = strHomeDirectory & "HCEditor.chm"

        ' Opens the help file through the shell with whatever program is associated with its type.
        System.Diagnostics.Process.Start(strHelpFile)
    End Sub


    ''' <summary>
    ''' Alt+Home goes to the first field and Alt+End to the last; other keys pass through.
    ''' </summary>
    Private Sub txtElement_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtElement.KeyDown, Me.KeyDown
        If e.KeyCode = Keys.Home Then
            If e.Modifiers = Keys.Alt Then
                HomeCommon()
            End If
        ElseIf e.KeyCode = Keys.End Then
            If e.Modifiers = Keys.Alt Then
                EndCommon()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the answer, then shows group 4 and selects its last field, which moves there through
    ''' lstSubEntries_SelectedIndexChanged.
    ''' </summary>
    Private Sub EndCommon()
        entries(currentItem).item = txtElement.Text
        ' scroll to do the last entry in the last subentry list
        chooseRubric(4)
        SelectRadioButton(currentGroup)
        lstSubEntries.SelectedIndex = lstSubEntries.Items.Count - 1
    End Sub

    Private Sub HomeCommon()
        ' scroll to do the first entry in the first subentry list
        entries(currentItem).item = txtElement.Text
        chooseRubric(0)
        SelectRadioButton(currentGroup)
        lstSubEntries.SelectedIndex = 0
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim it As New frmAbout
        it.ShowDialog()
    End Sub


    ''' <summary>
    ''' Clears TabStop on every control below parent, descending into containers.
    ''' </summary>
    Private Sub SetAllControlFalse(ByVal parent As Control)
        ' set all tabstops to false
        ' go back and set the ones that should be true to true
        If parent Is Nothing Then Exit Sub
        If Not parent.HasChildren Then Exit Sub

        Try
            Dim ctl As Control
            For Each ctl In parent.Controls
                ctl.TabStop = False
                If ctl.HasChildren Then
                    SetAllControlFalse(ctl)
                End If
            Next



        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After every control is cleared, only the answer box and the five navigation buttons are tab
    ''' stops, in that order.
    ''' </summary>
    Private Sub SetTabOrder()
        SetAllControlFalse(Me)

        txtElement.TabStop = True
        txtElement.TabIndex = 1
        btnNext.TabStop = True
        btnNext.TabIndex = 2
        btnBack.TabStop = True
        btnBack.TabIndex = 3
        btnFirst.TabStop = True
        btnFirst.TabIndex = 4
        btnLast.TabStop = True
        btnLast.TabIndex = 5
        btnToChem.TabStop = True
        btnToChem.TabIndex = 6
        txtElement.Focus()
        g_strTxtElement = txtElement.Text
    End Sub

    Private Sub SaveChem()
        Try
            ' Validate and EndEdit push an edit still open in frmChem's grid into its dataset
            ' before the adapter writes the HazPlan table.
            frmChem.Validate()
            frmChem.HazPlanBindingSource.EndEdit()
            frmChem.HazPlanTableAdapter.Update(frmChem.HazPlanDataSet.HazPlan)

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Draws one page by pulling lines from getOneLine until the page is full or the last line
    ''' arrives; 900 units of margin height and an 18-unit font give 50 lines.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles prdoc.PrintPage
        Dim intMaxLinesPerPage As Single = 0.0!
        Dim yPos As Single = 0.0!
        Dim intCount As Integer = 0
        Dim xPos As Single = ev.MarginBounds.Left
        Dim tPos As Single = ev.MarginBounds.Top
        Dim str As String = ""
        Dim font As New Font("Arial", 12)
        Dim ca As Integer = ev.MarginBounds.Width

        Try

            intMaxLinesPerPage = ev.MarginBounds.Height / font.GetHeight(ev.Graphics)
            Dim blnReturned As Boolean = getOneLine(False, str)

            While intCount < intMaxLinesPerPage And blnReturned
                yPos = tPos + intCount * font.GetHeight(ev.Graphics)
                ev.Graphics.DrawString(str, font, Brushes.Black, xPos, yPos, New StringFormat)
                intCount += 1
                ' A new line is fetched only while the page has room, so the line that would not
                ' fit is never fetched and starts the next page.
                If intCount < intMaxLinesPerPage Then
                    blnReturned = getOneLine(False, str)
                End If
            End While
            ' getOneLine returns False together with the final line, which ends the loop before it
            ' is drawn; a line is fetched only while the page has room, so it is drawn here.
            If Not blnReturned Then ev.Graphics.DrawString(str, font, Brushes.Black, xPos, tPos + intCount * font.GetHeight(ev.Graphics), New StringFormat)
            ' A further page is requested only when the page filled while getOneLine still
            ' reported more and the last line drawn was not empty; otherwise printing ends.
            If Not str = Nothing And Not str = "" Then
                If blnReturned Then ev.HasMorePages = True
            Else
                ev.HasMorePages = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
        font.Dispose()
    End Sub

    ''' <summary>
    ''' Checks the next group button to the right or left, wrapping from the last to the first and
    ''' back; the change raises rboChoices_Click.
    ''' </summary>
    Private Sub SetRadioArrowRL(ByVal strDirection As String)
        If strDirection = "Right" Then
            ' general -> MSDS-> labeling-> training->other
            If Me.rboGeneral.Checked = True Then
                Me.rboMSSDS.Checked = True
            ElseIf Me.rboMSSDS.Checked = True Then
                Me.rboLabeling.Checked = True
            ElseIf Me.rboLabeling.Checked = True Then
                Me.rboTraining.Checked = True
            ElseIf Me.rboTraining.Checked = True Then
                Me.rboOther.Checked = True
            ElseIf Me.rboOther.Checked = True Then
                Me.rboGeneral.Checked = True
            End If

        Else
            ' reverse order
            If Me.rboGeneral.Checked = True Then
                Me.rboOther.Checked = True
            ElseIf Me.rboMSSDS.Checked = True Then
                Me.rboGeneral.Checked = True
            ElseIf Me.rboLabeling.Checked = True Then
                Me.rboMSSDS.Checked = True
            ElseIf Me.rboTraining.Checked = True Then
                Me.rboLabeling.Checked = True
            ElseIf Me.rboOther.Checked = True Then
                Me.rboTraining.Checked = True
            End If
        End If

    End Sub

    Private Sub mnuWriteReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWriteReport.Click
        startbold = ""
        endbold = ""
        rtfCRLF = ""
        ' With the bold and line-end strings cleared, the report file gets the plain text of each
        ' line.
        reportWriter("NotBold")
    End Sub
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click, SaveToolStripButton.Click
        ' With False, nothing is written while the plan has no file path.
        writeToDisk("text", False)
        g_blnChangesMade = False

    End Sub

    ''' <summary>
    ''' Revert: with a file known, the answers are cleared and the file is read again; otherwise a
    ''' new plan is started for the agency shown.
    ''' </summary>
    Private Sub CancelCommon()
        If g_blnFileOpen Then
            Dim i As Integer = 0
            For i = 0 To sizeOfTables - 1
                entries(i).item = ""
            Next
            ReadCont(g_strFileName, "all")
            txtElement.Text = entries(currentItem).item
        Else
            ' The first four characters of the label are the agency name LoadCommon put there, as
            ' in "OSHA Report".
            Agency = lblAgency.Text.Substring(0, 4)
            LoadCommon()
            txtElement.Focus()
        End If

    End Sub

    Private Sub btnFirst_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirst.Click, mnuFirstField.Click
        HomeCommon()
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click, mnuNext.Click
        ' navigate moves lstEntries forward first, then Next_DownCommon steps the group list,
        ' which can switch groups or offer the chemicals page.
        navigate(currentItem + 1)
        Next_DownCommon()
    End Sub

    Private Sub btnLastSaved_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRevert.Click
        Dim choice As DialogResult
        choice = MessageBox.Show("The form will be restored to its initial state. Continue?", "Caution", MessageBoxButtons.YesNo)
        If choice = DialogResult.Yes Then
            CancelCommon()
        Else
            Exit Sub
        End If
    End Sub


    Private Sub btnToChem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToChem.Click, mnuToChem.Click
        ' The answer is stored before the modal chemicals dialog takes the focus.
        entries(currentItem).item = txtElement.Text
        formChem.ShowDialog()
    End Sub

    Private Sub btnLast_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click, mnuLastField.Click
        EndCommon()
    End Sub

    Private Sub btnBack_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click, mnuBack.Click
        ' At the first field of the first group there is nothing to go back to.
        If lstSubEntries.SelectedIndex = 0 And rboGeneral.Checked Then Exit Sub
        navigate(currentItem + 1)
        Back_UpCommon()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        ' A plan with a file is saved in place; a new one asks for a path.
        If g_blnFileOpen Then
            writeToDisk("text", False)
        Else
            writeToDisk("text", True)
        End If
        g_blnChangesMade = False
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        PrintCommon()
    End Sub

    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
        readfromdisk("all")
        txtElement.Text = entries(currentItem).item
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Dim strHomeDirectory As String = Windows.Forms.Application.StartupPath & "\"

        Dim strHelpFile As String = strHomeDirectory & "HCEditor.chm"

        System.Diagnostics.Process.Start(strHelpFile)
    End Sub

    Private Sub MSHAToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSHAToolStripMenuItem.Click, mnuMSHAReport.Click
        ' Changes are offered for saving before LoadCommon replaces the fields, and Agency is set
        ' first because LoadCommon and getprompts choose their files by it.
        SaveCommon()
        Agency = "MSHA"
        LoadCommon()
        txtElement.Focus()
        g_strTxtElement = txtElement.Text
        formCollect.Text = "NORBETOR HazComWriter -- New File"
    End Sub

    Private Sub OSHAToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OSHAToolStripMenuItem.Click, mnuOSHAReport.Click
        SaveCommon()
        Agency = "OSHA"
        LoadCommon()
        txtElement.Focus()
        g_strTxtElement = txtElement.Text
        formCollect.Text = "NORBETOR HazComWriter -- New File"
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        writeToDisk("text", True)
        g_blnChangesMade = False
    End Sub

    ''' <summary>
    ''' Asks once when there are changes and saves to the known path or through Save As; the flag is
    ''' cleared even when the user says No or cancels the dialog.
    ''' </summary>
    Private Sub SaveCommon()
        If g_blnChangesMade Then
            If MessageBox.Show("Do you want to save changes?", "Advisory", MessageBoxButtons.YesNo) = MsgBoxResult.Yes Then
                If g_strOpenFileName = "" Then
                    writeToDisk("text", True)
                Else
                    writeToDisk("text", False)
                End If
            End If
            g_blnChangesMade = False
        End If
    End Sub

    ''' <summary>
    ''' Working copies of the database kept in the program folder are sent to the recycle bin when
    ''' they exist.
    ''' </summary>
    Private Sub frmCollect_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        formChem.g_blnOKPressed = False
        Dim strFolder As String = Windows.Forms.Application.StartupPath & "\"
        Dim strFullPath As String = strFolder & "HazPlan_Copy.mdb"
        Dim strtempFile As String = strFolder & "HazPlan.tmp"

        Try
            If My.Computer.FileSystem.FileExists(strFullPath) Then
                My.Computer.FileSystem.DeleteFile(strFullPath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
            End If
            If My.Computer.FileSystem.FileExists(strtempFile) Then
                My.Computer.FileSystem.DeleteFile(strtempFile, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub ReadChems(ByVal strReader As IO.StreamReader)

        Dim bAnswer As Boolean = False
        Dim intCounter As Integer = 0
        Dim strLine As String = ""

        Try
            ' AddARecord writes to HazPlan.mdb directly, so the list's table is filled from it
            ' first; CheckDupFromFile then compares with what the file holds.
            formChem.HazPlanTableAdapter.Fill(formChem.HazPlanDataSet.HazPlan)
            While Not strLine Is Nothing
                strLine = strReader.ReadLine
                If strLine = "@End of chemicals" Then
                    Exit While
                ElseIf strLine Is Nothing Then
                    Exit While
                End If
                Dim strLastPart() As String = ParseChemLine(strLine)

                Dim blnIsDup As Boolean = formChem.CheckDupFromFile(strLastPart)
                If blnIsDup = False Then
                    Dim strAppFolder As String = Windows.Forms.Application.StartupPath & "\"

                    Dim strFullPath As String = strAppFolder & "HazPlan.mdb"
                    AddARecord(strFullPath, strLastPart)
                    intCounter += 1
                End If

            End While
            ' The reader opened by ReadCont is closed here once the chemical lines are read.
            strReader.Close()
            strReader.Dispose()

            ' The duplicate-message flag is reset so the next import can show its message again.
            formChem.g_blnDupeMessageShown = False
            If bAnswer = True Then
                MessageBox.Show(intCounter.ToString & " chemicals were added.")
            Else
                MessageBox.Show(intCounter.ToString & " chemicals added to current list.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Splits a line into six fields: the first five end at a tab and the sixth is the rest; "A"
    ''' TAB "B" TAB "5" TAB "10" TAB "1" TAB "week" gives A, B, 5, 10, 1, week.
    ''' </summary>
    Private Function ParseChemLine(ByVal strLine As String) As String()
        Dim strTemp(5) As String
        strTemp(0) = "" ' Name
        strTemp(1) = "" 'CAS_no
        strTemp(2) = "" 'Input_qty
        strTemp(3) = "" 'Max_qty
        strTemp(4) = "" 'Period
        strTemp(5) = "" 'Unit_period
        Dim intTab As Integer
        Try
            For intTab = 0 To 4
                Dim j As Integer = strLine.IndexOf(CChar(vbTab))
                ' The field is taken with its tab and the tab removed; with no tab left, IndexOf
                ' gives -1, Substring(0, -1) throws, and the fields read so far are returned with
                ' the rest "".
                strTemp(intTab) = strLine.Substring(0, j + 1)
                strTemp(intTab) = strTemp(intTab).Substring(0, strTemp(intTab).Length - 1)
                strTemp(intTab) = strTemp(intTab).TrimEnd()    ' strip any spaces
                strLine = strLine.Substring(j + 1, strLine.Length - j - 1)
            Next
            strTemp(5) = strLine
            strTemp(5) = strTemp(5).TrimEnd()
            Dim blnInList As Boolean = False
            For intTab = 0 To formChem.cboUnit.Items.Count - 1

                If formChem.cboUnit.Items(intTab) = strTemp(5) Then
                    blnInList = True
                    Exit For
                End If
            Next
            ' A unit that matches no item of formChem.cboUnit is stored as "day".
            If Not blnInList Then
                strTemp(5) = "day"

            End If
            Return strTemp

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Return strTemp  ' parse to default
        End Try

    End Function

    ''' <summary>
    ''' Inserts one chemical into the HazPlan table of the given database under a new ID, followed
    ''' by the six fields in array order, which must match the table's column order since the INSERT
    ''' lists no columns.
    ''' </summary>
    Friend Sub AddARecord(ByVal strDBName As String, ByVal aryChemsArray() As String)
        Try

            Dim tbl As New ADOX.Table
            Dim cn As New ADODB.Connection
            Dim cat As New ADOX.Catalog
            tbl.Name = "HazPlan"
            cn.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & strDBName)
            cat.ActiveConnection = cn
            Dim trycount As Boolean = True
            ' IDs are tried upward from the last one used until CheckHazID reports one not taken,
            ' which it also records as taken.
            While trycount
                g_intHazIDCount += 1
                trycount = CheckHazID(g_intHazIDCount)
            End While
            Dim strCommand As String = "INSERT INTO " & tbl.Name & " VALUES(?, ?, ?, ?, ?, ?, ?)"
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = cn
            cmd.CommandText = strCommand
            cmd.Parameters.Append(cmd.CreateParameter("HazplanID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, g_intHazIDCount))
            Dim intParam As Integer
            For intParam = 0 To 5
                Dim strValue As String = aryChemsArray(intParam)
                If strValue Is Nothing Then strValue = ""
                ' A Nothing field is sent as "", and the parameter size is never below 1, so an
                ' empty field still has a size.
                cmd.Parameters.Append(cmd.CreateParameter("p" & intParam, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, strValue.Length), strValue))
            Next
            cmd.Execute()
            cn.Close()

            cn = Nothing
            tbl = Nothing
            cat = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when intCheck is already in g_intDBID; otherwise stores it in the first 0 slot
    ''' and returns False. With {3, 7, 0, ...}, 7 gives True and 8 is stored at index 2.
    ''' </summary>
    Private Function CheckHazID(ByVal intCheck As Integer) As Boolean
        ' look for the ID among the stored ID numbers; store it in the first free slot if not found

        Dim index As Integer = 0
        For index = 0 To 5000
            If g_intDBID(index) = intCheck Then
                Return True
            ElseIf g_intDBID(index) = 0 Then
                g_intDBID(index) = intCheck
                Return False
            End If
        Next

    End Function
    Private Sub BuildIDArray()
        ' initialize the array of existing numbers
        Dim index As Integer
        Dim indexCounter As Integer

        ' Every slot is set to 0, the value CheckHazID treats as free, before the current IDs are
        ' loaded.
        For index = 0 To 5000
            g_intDBID(index) = 0
        Next
        indexCounter = 0
        Dim strFullPath As String = Windows.Forms.Application.StartupPath & "\HazPlan.mdb"
        Dim strCmdText As String
        Dim strCnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strFullPath
        Dim cnHazChem As New SqliteConnection(strCnString)
        cnHazChem.Open()
        strCmdText = "SELECT HazplanID FROM HazPlan"
        Dim cmdSelect As New SqliteCommand(strCmdText, cnHazChem)
        Dim drIDs As SqliteDataReader
        drIDs = cmdSelect.ExecuteReader()
        ' IDs are stored in read order from index 0, so the first 0 slot marks the end of the
        ' known IDs.
        While drIDs.Read()
            g_intDBID(indexCounter) = CType(drIDs("HazplanID"), Integer)
            indexCounter += 1

        End While
        drIDs.Close()
        cnHazChem.Close()

    End Sub


    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        ' Starts a new plan for the current agency after offering to save the changes.
        SaveCommon()
        LoadCommon()
        txtElement.Focus()
        g_strTxtElement = txtElement.Text
        formCollect.Text = "NORBETOR HazComWriter -- New File"
    End Sub

    Private Sub mnuNextCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNextCat.Click
        SetRadioArrowRL("Right")
    End Sub

    Private Sub mnuPrevCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevCat.Click
        SetRadioArrowRL("Left")
    End Sub
End Class
