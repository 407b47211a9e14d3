' Shows an about dialog that displays a fixed version label and loads a rich-text disclaimer from
' the application's startup folder, then puts focus on OK. The OK button closes the form with
' DialogResult.OK, and Escape pressed on the form or on the button closes it without setting OK.
#Region "Imports"
#End Region

Public Class frmAbout
    ''' <summary>
    ''' This text is what the label finally shows, because the load handler overwrites the assembly
    ''' version with it.
    ''' </summary>
    Dim g_txtVersion As String = "Version 3.1.2"
    Dim g_intForTimer As Integer = 0


#Region "Initialize"

#End Region


#Region "Event Procedures"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Declare variables
        Dim txtfile As String
        Dim strInstalldir As String

        ' Get the version number
        Dim ver As Version = My.Application.Info.Version
        Dim txtVersion As New System.Text.StringBuilder("")


        With txtVersion
            .Append("Version ").Append(ver.Major).Append(".").Append(ver.Minor).Append(" (Build ").Append(ver.Build).Append(".").Append(ver.Revision).Append(")")
        End With

        Me.Label2.Text = txtVersion.ToString


        ver = Nothing

        Me.Label2.Text = g_txtVersion


        ' Get the install directory
        strInstalldir = Application.StartupPath & "\"
        ' The file must sit beside the executable and hold RTF content for LoadFile to read it.
        txtfile = strInstalldir & "Disclaimer of Liability.rtf"

        ' Load the disclaimer to the textbox
        Me.rtbBox1.LoadFile(txtfile)

        Me.btnOK.Focus()
    End Sub

    Private Sub frmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' This mirrors the form's Escape handling for when the button has keyboard focus.
    ''' </summary>
    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnOK.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

#End Region

#Region "Subroutines"

#End Region

#Region "Functions"
#End Region


End Class
