' A dialog that loads one CustomerPromises row by PaymentId, shows its paid flag, paid amount and
' promise date, and writes edits back with an UPDATE on the same RecId. The caller sets PaymentId,
' and optionally AllowEdit, before showing the form, then reads DialogResult OK as "saved".
' Editing is unlocked only for the row's own agent, an editor, or when AllowEdit is set. Option
' Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports DevExpress.XtraEditors
Imports Model.Dto.Config
Imports Model.Servis

Public Class EditPayment
    ''' <summary>
    ''' RecId of the CustomerPromises row; while it stays 0 the load reads nothing and the fields
    ''' start empty.
    ''' </summary>
    Friend PaymentId As Integer = 0
    Friend CustomerId As Integer
    ''' <summary>
    ''' When True, unlocks the editors even if the row belongs to another agent.
    ''' </summary>
    Friend AllowEdit As Boolean
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Fills the controls from the database, then decides which controls may be edited.
    ''' </summary>
    Private Sub EditPayment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If PaymentId > 0 Then
            Try
                Dim cfg = AyarServis.SelvirenAyarlarınıOku()
                Dim sqlConn As New MySql.Data.MySqlClient.MySqlConnection("server=" + cfg.ServerIp + ";user=asistan;database=phonebook;port=" & cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")


                Dim sqlQuery As String = "Select * from CustomerPromises Where RecId=@RecId"
                Dim sqlCmd As New MySql.Data.MySqlClient.MySqlCommand(sqlQuery, sqlConn)
                sqlCmd.Parameters.AddWithValue("@RecId", PaymentId)
                sqlConn.Open()
                Try
                ' Only the first row is read, because RecId is expected to match at most one
                ' record.
                Dim dr As MySql.Data.MySqlClient.MySqlDataReader = sqlCmd.ExecuteReader
                If dr.Read Then
                    chkPayed.Checked = ChkNullBoolean(dr("IsPayed"), False)
                    txtPaymentTotal.Text = ChkNullToNumber(dr("PayedValue"), 0)
                    txtPromiseDate.EditValue = ChkNullDate(dr("PromiseDate"))
                    CustomerId = dr("CustomerId")
                    ' The row's AgentNumber is compared without regard to case, and a null counts
                    ' as "". A mismatch locks every editor and the OK button.
                    If ChkNullString(dr("AgentNumber"), "") <> AgentNumber Then
                        btnOk.Enabled = False
                        chkPayed.Enabled = False
                        txtPaymentTotal.Enabled = False
                        txtPromiseDate.Enabled = False
                    Else
                        btnOk.Enabled = True
                        chkPayed.Enabled = True
                        txtPaymentTotal.Enabled = True
                        txtPromiseDate.Enabled = True
                    End If
                    ' This runs after the agent check, so the editor or AllowEdit override always
                    ' wins over a mismatch.
                    If IsEditor = "True" Or AllowEdit Then
                        btnOk.Enabled = True
                        chkPayed.Enabled = True
                        txtPaymentTotal.Enabled = True
                        txtPromiseDate.Enabled = True
                    End If
                End If
                Finally
                    ' Closes the connection even when reading a column throws.
                    sqlConn.Close()
                End Try


            Catch ex As Exception
                ' On any failure the editors are locked, so a half-loaded record can't be saved. A
                ' connection error names the configured server IP instead of dumping the
                ' exception.
                chkPayed.Enabled = False
                txtPaymentTotal.Enabled = False
                txtPromiseDate.Enabled = False
                If ex.Message.Contains("Unable to connect") Then
                    Dim config = AyarServis.SelvirenAyarlarınıOku()
                    MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
                Else
                    MessageBox.Show(ex.ToString, "Hata")
                End If
            End Try
        End If
        ' This runs last on purpose. Setting the control values above fires the change handler,
        ' which turns OK on, so it is turned off again here. OK then stays off until the user
        ' actually edits something.
        btnOk.Enabled = False
    End Sub

    Public Sub ReadData()

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            If Not IsDate(ConvertDate(txtPromiseDate.Text)) Then
                MessageBox.Show("Geçersiz Tarih", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The paid flag and the amount must agree, with the text compared numerically to 0.
            ' For example, checked with 150 saves, and unchecked with 0 saves. Checked with 0, or
            ' unchecked with 150, shows "Kaydetme Başarısız".
            If (chkPayed.Checked = True And txtPaymentTotal.Text > 0) Or (chkPayed.Checked = False And txtPaymentTotal.Text = 0) Then
                Dim cfg = AyarServis.SelvirenAyarlarınıOku()
                Dim sqlConn As New MySql.Data.MySqlClient.MySqlConnection("server=" + cfg.ServerIp + ";user=asistan;database=phonebook;port=" & cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")


                Dim sqlQuery As String = "Update CustomerPromises Set IsPayed=@IsPayed,PayedValue=@PayedValue,PromiseDate=@PromiseDate Where RecId=@RecId;  "
                Dim sqlCmd As New MySql.Data.MySqlClient.MySqlCommand(sqlQuery, sqlConn)
                sqlCmd.Parameters.AddWithValue("@IsPayed", chkPayed.Checked)
                sqlCmd.Parameters.AddWithValue("@PayedValue", txtPaymentTotal.Text)
                sqlCmd.Parameters.AddWithValue("@PromiseDate", ConvertDate(txtPromiseDate.Text))
                sqlCmd.Parameters.AddWithValue("@RecId", PaymentId)
                sqlConn.Open()
                Try
                    sqlCmd.ExecuteNonQuery()
                Finally
                    sqlConn.Close()
                End Try

                ' OK is reported only after the UPDATE has executed without throwing.
                Me.DialogResult = DialogResult.OK
                Me.Close()
                Me.Dispose()
            Else
                MessageBox.Show("Kaydetme Başarısız")
            End If

        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim config = AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Any edit to the amount, the date or the paid flag re-enables OK. Locked controls can't be
    ''' edited, so they never trigger this.
    ''' </summary>
    Private Sub txtPaymentTotal_EditValueChanged(sender As Object, e As EventArgs) Handles txtPaymentTotal.TextChanged, txtPromiseDate.TextChanged, chkPayed.CheckedChanged
        btnOk.Enabled = True
    End Sub
End Class
