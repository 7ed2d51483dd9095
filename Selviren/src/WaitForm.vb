''' <summary>
''' Status form whose AddMessage sets the label and calls Application.DoEvents so the new text
''' repaints at once.
''' </summary>
Public Class WaitForm


    Private Sub Splash_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub
    Public Sub AddMessage(msg As String)
        Me.lblmsg.Text = msg
        Application.DoEvents()

    End Sub


End Class
