Option Strict Off
Option Explicit On

Public Class frmIntro
	Inherits System.Windows.Forms.Form
    Friend g_blnProgStart As Boolean = True

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to exit the program?", "Advisory", MessageBoxButtons.YesNo)
        If result = System.Windows.Forms.DialogResult.Yes Then
            ' Escape also raises this click through CancelButton, so it asks for confirmation too.
            Me.Close()
        End If
    End Sub

    Private Sub frmIntro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetAllControlFalse(Me)
        Call SetTabOrder()
    End Sub

    Private Sub SetAgencyForm(ByVal strAgency As String)
        Try
            'set the global agency variable
            Agency = strAgency
            'disappear self and show mother form
            Me.Visible = False
            ' ShowDialog blocks until the collect form closes, and this form stays hidden
            ' meanwhile.
            formCollect.ShowDialog()
            My.Forms.frmCollect.txtElement.Focus()
            ' Closing the plan editor ends the program. Mono ignores the Close the editor calls on
            ' this form while the editor is still modal, so the form closes here as well.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnMSHA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMSHA.Click
        SetAgencyForm("MSHA")
    End Sub
    Private Sub btnOSHA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOSHA.Click
        SetAgencyForm("OSHA")
    End Sub

    Private Sub SetTabOrder()
        Call SetAllControlFalse(Me)
        'default the first one that cannot bypass here
        btnMSHA.TabStop = True
        ' The designer gives btnMSHA and btnOSHA both TabIndex 0, so these reassignments fix the
        ' order as MSHA, OSHA, then Exit.
        btnMSHA.TabIndex = 0
        btnOSHA.TabStop = True
        btnOSHA.TabIndex = 1

        btnExit.TabStop = True
        btnExit.TabIndex = 2
    End Sub
    Private Sub SetAllControlFalse(ByVal parent As Control)
        If parent Is Nothing Then Exit Sub
        If Not parent.HasChildren Then Exit Sub

        Try
            For Each c As Control In parent.Controls
                c.TabStop = False
                ' Recurse so controls inside containers also lose their tab stop.
                If c.HasChildren Then Call SetAllControlFalse(c)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
