' Handles part of an extension-editing dialog. Cancel closes it with a Cancel result, and two
' buttons fill the secret and password boxes with random 12-character strings. The phone checkbox
' enables or disables the three phone groups and the spy option together.
Partial Public Class EditExtension
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds 12 characters from an alphabet of 66 symbols, letters and digits. Each character
    ''' comes from 4 fresh random bytes, read as an unsigned integer and reduced modulo the alphabet
    ''' length.
    ''' </summary>
    Private Function GeneratePassword()

        Dim str As String = "@!?*abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Dim ran As New Security.Cryptography.RNGCryptoServiceProvider
        Dim buf(3) As Byte
        Dim sb As New Text.StringBuilder()
        For i As Integer = 1 To 12
            ran.GetBytes(buf)
            ' For example, if the bytes read as 1000, then 1000 mod 66 = 10, which selects "g".
            Dim n = CInt(BitConverter.ToUInt32(buf, 0) Mod CUInt(str.Length))
            sb.Append(str.Substring(n, 1))
        Next

        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Works like GeneratePassword, but its 62-character alphabet has only letters and digits.
    ''' </summary>
    Private Function GeneratePassword2()

        Dim str As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Dim ran As New Security.Cryptography.RNGCryptoServiceProvider
        Dim buf(3) As Byte
        Dim sb As New Text.StringBuilder()
        For i As Integer = 1 To 12
            ran.GetBytes(buf)
            Dim n = CInt(BitConverter.ToUInt32(buf, 0) Mod CUInt(str.Length))
            sb.Append(str.Substring(n, 1))
        Next

        Return sb.ToString()
    End Function

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Me.txtSecret.Text = GeneratePassword()
    End Sub

    Private Sub chkIsPhoneActive_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkIsPhoneActive.CheckedChanged
        If chkIsPhoneActive.Checked Then
            grpTel1.Enabled = True
            grpTel2.Enabled = True
            grpTel3.Enabled = True
            chkCanSpy.Enabled = True
            lblCanSpy.Enabled = True
        Else
            grpTel1.Enabled = False
            grpTel2.Enabled = False
            grpTel3.Enabled = False
            chkCanSpy.Enabled = False
            lblCanSpy.Enabled = False
        End If
    End Sub

    Private Sub btnChangePass_Click(sender As System.Object, e As System.EventArgs) Handles btnChangePass.Click
        Me.txtPassword.Text = GeneratePassword2()
        ' Clears the masking character so the generated password is shown in readable form.
        Me.txtPassword.Properties.PasswordChar = ""
    End Sub
End Class
