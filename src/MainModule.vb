''' <summary>
''' The program's shared state and its start: the intro window runs as the main form.
''' </summary>
Module MainModule
    ''' <summary>"MSHA" or "OSHA": picks the prompts and the boilerplate.</summary>
    Public Agency As String = ""
    ''' <summary>The plan text that getOneLine prints, MSHA.txt or OSHA.txt.</summary>
    Public boilerplateFile As String = ""
    ''' <summary>The folder the Open and Save dialogs start in.</summary>
    Public fileFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    Public TestRun As Boolean = False

    Public ReadOnly Property formCollect() As frmCollect
        Get
            Return My.Forms.frmCollect
        End Get
    End Property

    Public ReadOnly Property formChem() As frmChem
        Get
            Return My.Forms.frmChem
        End Get
    End Property

    Sub Main()
        Application.Run(frmIntro)
    End Sub
End Module
