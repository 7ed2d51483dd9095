' Hands out the customer records held in dgt to call agents and writes each assignment to the
' Customers table. On load, a checklist is filled with active agents from the database. btnRotate
' shuffles the checked agents and walks dgt in rotation, optionally keeping every row that shares
' a TcNo or FileAccount with one agent. btnRotate2 gives every row to one typed agent instead.
' Both paths may back up to Excel and log before updating, and set Assigned so closing the form
' reports OK. Text comparison makes checks such as AutoExcelBackup = "True" case-insensitive.
Option Compare Text

Imports MySql.Data.MySqlClient
Imports Model.Dto.Config

Public Class RotateCustomers
    ''' <summary>
    ''' Becomes True only after a confirmed assignment loop finishes, and FormClosed reads it.
    ''' </summary>
    Private Assigned As Boolean = False
    ''' <summary>
    ''' Needs RecId and Agent columns, plus TcNo or FileAccount when those boxes are checked;
    ''' nothing here fills it.
    ''' </summary>
    Friend dgt As New DataTable
    ''' <summary>
    ''' Used only in the log text.
    ''' </summary>
    Friend ActiveFilter As String = ""

    Private Sub RotateCustomers_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Assigned Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub
    Private Sub EditCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Count is taken once at load and is not refreshed later.
        lblFileCount.Text = "Atanacak Foy Toplamı : " & dgt.Rows.Count
        FillExtensions()
    End Sub
    ''' <summary>
    ''' Lists extensions longer than two characters whose CrmUsers row has IsPhoneActive 'True',
    ''' shown as "extension-name" with extension as the value. Any exception is swallowed, leaving
    ''' the list empty so btnRotate can never be enabled.
    ''' </summary>
    Private Sub FillExtensions()
        Try
            Dim Config As UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku
            Dim sConnectionString As String = "server=" & Config.ServerIp & ";user=asistan;database=asterisk;port=" & Config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
            Dim conn As New MySqlConnection(sConnectionString)

            Dim sqlSelect As String = "Select extension,CONCAT(extension,'-',name) as name " & _
                "FROM users inner join phonebook.CrmUsers cu on users.extension=cu.UserId Where cu.IsPhoneActive='True' and length(extension)>2 order by extension"
            Dim sqlAdapter As New MySqlDataAdapter(sqlSelect, conn)
            Dim ds As New DataSet
            sqlAdapter.Fill(ds)
            lstAgents.DataSource = ds.Tables(0)
            lstAgents.ValueMember = "extension"
            lstAgents.DisplayMember = "name"
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnRotate_Click(sender As System.Object, e As System.EventArgs) Handles btnRotate.Click
        ' Rows.Find below needs RecId as the key; setting it throws if RecId has duplicates or
        ' nulls.
        dgt.PrimaryKey = New DataColumn() { _
        dgt.Columns("RecId")}

        Dim list As New List(Of String)
        Dim AgentList As String = ""
        ' item(0) is the first column of the bound table, the extension.
        For Each item As DataRowView In lstAgents.CheckedItems
            list.Add(item(0))
            AgentList = AgentList & item(0) & ","
        Next

        If list.Count > 0 Then
            If MessageBox.Show("Ekrandaki Föyler Seçmiş olduğunuz Agentlara dağıtılacak. Eminmisiniz ?", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim Config As UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku
                If Config.AutoExcelBackup = "True" Then
                    frmMain.BackupToExcel("FoyAtama")
                End If
                LogDb("Föy Atama", "Föy Ataması Yapıldı Atanacak Föy Filitresi : " & ActiveFilter & " Toplam Kayıt : " & dgt.Rows.Count & " Atanacak Agentlar : " & AgentList)
                btnRotate.Enabled = False

                ' The shuffle works in place and returns the same list object.
                Dim RandomAgentList As List(Of String) = RandomizeT(Of String)(list)

                ' Resetting every Agent to 0 lets the next loop tell untouched rows from rows
                ' already assigned through a shared TcNo or FileAccount group.
                For i As Integer = 0 To dgt.Rows.Count - 1
                    dgt.Rows(i)("Agent") = 0
                    System.Windows.Forms.Application.DoEvents()
                    lblStatus.Text = "Liste Hazırlanıyor " & i + 1 & "/" & dgt.Rows.Count
                    System.Windows.Forms.Application.DoEvents()
                Next

                Dim SearchTable As New DataTable
                ' Copied after the reset; Select runs on the copy and each hit is mapped back to
                ' dgt by RecId.
                SearchTable = dgt.Copy

                ' The index moves only for rows still unassigned (row 0 keeps index 0). At the end
                ' of the list it wraps to 0 and the list is reversed, so with A,B,C the order is
                ' A,B,C,C,B,A,A,B,…
                Dim AgentIndex As Integer = 0
                For i As Integer = 0 To dgt.Rows.Count - 1
                    If dgt.Rows(i)("Agent") = 0 Then
                        If i > 0 Then
                            If AgentIndex = RandomAgentList.Count - 1 Then
                                AgentIndex = 0
                                RandomAgentList.Reverse()
                            Else
                                AgentIndex = AgentIndex + 1
                            End If
                        End If

                        ' A row is grouped by TcNo when that box is checked and TcNo is non-empty.
                        ' Otherwise, when chkMusteriNo is checked, it is grouped by FileAccount;
                        ' if neither applies it is updated alone. Three rows sharing a TcNo all
                        ' get the current agent, and the index advances once.
                        If chkTCNo.Checked And publicitems.ChkEmptyString(dgt.Rows(i)("TcNo"), "") <> "" Then

                            ' Single quotes are doubled to keep the DataTable filter literal
                            ' valid.
                            Dim foundRows As DataRow() = SearchTable.Select("TcNo = '" & Replace(dgt.Rows(i)("TcNo").ToString, "'", "''") & "'")

                            For Each foundRow As DataRow In foundRows
                                ' Each update opens and closes its own connection. If it throws,
                                ' earlier rows stay updated while the button stays disabled and
                                ' Assigned stays False.
                                Dim ConSource As New MySqlConnection("server=" & Config.ServerIp & ";user=asistan;database=phonebook;port=" & Config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                Dim updateSql As String
                                updateSql = "Update Customers Set Agent=@Agent,RotatedDate=Now() Where RecId=@RecId "
                                Dim cmd As New MySqlCommand(updateSql, ConSource)
                                cmd.Parameters.AddWithValue("@RecId", foundRow("RecId"))
                                cmd.Parameters.AddWithValue("@Agent", RandomAgentList(AgentIndex))
                                ConSource.Open()
                                cmd.ExecuteNonQuery()
                                ConSource.Close()
                                ' Marking the dgt row makes the outer loop skip it later.
                                dgt.Rows.Find(foundRow("RecId"))("Agent") = RandomAgentList(AgentIndex)
                            Next
                        ElseIf chkMusteriNo.Checked And publicitems.ChkEmptyString(dgt.Rows(i)("FileAccount"), "") <> "" Then

                            Dim foundRows As DataRow() = SearchTable.Select("FileAccount = '" & Replace(dgt.Rows(i)("FileAccount").ToString, "'", "''") & "'")

                            For Each foundRow As DataRow In foundRows
                                Dim ConSource As New MySqlConnection("server=" & Config.ServerIp & ";user=asistan;database=phonebook;port=" & Config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                Dim updateSql As String
                                updateSql = "Update Customers Set Agent=@Agent,RotatedDate=Now() Where RecId=@RecId "
                                Dim cmd As New MySqlCommand(updateSql, ConSource)
                                cmd.Parameters.AddWithValue("@RecId", foundRow("RecId"))
                                cmd.Parameters.AddWithValue("@Agent", RandomAgentList(AgentIndex))
                                ConSource.Open()
                                cmd.ExecuteNonQuery()
                                ConSource.Close()
                                dgt.Rows.Find(foundRow("RecId"))("Agent") = RandomAgentList(AgentIndex)
                            Next
                        Else
                            ' Fallback when no grouping applies: only this row is updated.
                            Dim ConSource As New MySqlConnection("server=" & Config.ServerIp & ";user=asistan;database=phonebook;port=" & Config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                            Dim updateSql As String
                            updateSql = "Update Customers Set Agent=@Agent,RotatedDate=Now() Where RecId=@RecId "
                            Dim cmd As New MySqlCommand(updateSql, ConSource)
                            cmd.Parameters.AddWithValue("@RecId", dgt.Rows(i)("RecId"))
                            cmd.Parameters.AddWithValue("@Agent", RandomAgentList(AgentIndex))
                            ConSource.Open()
                            cmd.ExecuteNonQuery()
                            ConSource.Close()
                            dgt.Rows(i)("Agent") = RandomAgentList(AgentIndex)

                        End If

                    End If
                    ' DoEvents lets the status label repaint during the long loop.
                    System.Windows.Forms.Application.DoEvents()
                    lblStatus.Text = "Atama Yapılıyor " & i + 1 & "/" & dgt.Rows.Count
                    System.Windows.Forms.Application.DoEvents()
                Next
                Assigned = True
            End If
        Else
            MessageBox.Show("Lütfen Agent Seçiniz", "Uyarı")
        End If
    End Sub
    ''' <summary>
    ''' Fisher–Yates shuffle: each position curr swaps with a random index in [curr, Count),
    ''' changing the caller's list. An empty list comes back unchanged.
    ''' </summary>
    Public Function RandomizeT(Of T)(ByVal list As List(Of T)) As List(Of T)
        Dim rnd As New Random
        Dim temp As T
        Dim top As Integer

        For curr = 0 To list.Count - 1
            top = rnd.Next(curr, list.Count)
            temp = list(top)
            list(top) = list(curr)
            list(curr) = temp
        Next

        Return list
    End Function

    ''' <summary>
    ''' Bound to ItemCheck, which is raised before the check state changes, so CheckedItems.Count
    ''' still holds the count from before this click.
    ''' </summary>
    Private Sub lstAgents_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstAgents.ItemCheck
        If lstAgents.CheckedItems.Count > 0 Then
            btnRotate.Enabled = True
        Else
            btnRotate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Every row gets txtAgent.Text with no grouping, and dgt's Agent column is not changed
    ''' locally.
    ''' </summary>
    Private Sub btnRotate2_Click(sender As Object, e As EventArgs) Handles btnRotate2.Click
        If txtAgent.Text <> "" Then
            If MessageBox.Show("Ekrandaki Föyler Yazmış olduğunuz Agent'a Atanacak. Eminmisiniz ?", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim Config As UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku
                If Config.AutoExcelBackup = "True" Then
                    frmMain.BackupToExcel("FoyAtama")
                End If
                LogDb("Föy Atama", "Föy Ataması Yapıldı Atanacak Föy Filitresi : " & ActiveFilter & " Toplam Kayıt : " & dgt.Rows.Count & " Atanacak Agentlar : " & txtAgent.Text)

                For i As Integer = 0 To dgt.Rows.Count - 1
                    Dim ConSource As New MySqlConnection("server=" & Config.ServerIp & ";user=asistan;database=phonebook;port=" & Config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                    Dim updateSql As String
                    updateSql = "Update Customers Set Agent=@Agent,RotatedDate=Now() Where RecId=@RecId "
                    Dim cmd As New MySqlCommand(updateSql, ConSource)
                    cmd.Parameters.AddWithValue("@RecId", dgt.Rows(i)("RecId"))
                    cmd.Parameters.AddWithValue("@Agent", txtAgent.Text)
                    ConSource.Open()
                    cmd.ExecuteNonQuery()
                    ConSource.Close()
                    System.Windows.Forms.Application.DoEvents()
                    lblStatus2.Text = "Atama Yapılıyor " & i + 1 & "/" & dgt.Rows.Count
                    System.Windows.Forms.Application.DoEvents()
                Next
                Assigned = True
                ' Disabled only after the loop ends; an exception mid-loop leaves it enabled with
                ' some rows already updated.
                btnRotate2.Enabled = False
            End If
        Else
            MessageBox.Show("Lütfen Agent Yazınız", "Uyarı")
        End If
    End Sub

    ''' <summary>
    ''' Enables the single-agent button only while text is present.
    ''' </summary>
    Private Sub txtAgent_EditValueChanged(sender As Object, e As EventArgs) Handles txtAgent.EditValueChanged
        If txtAgent.Text <> "" Then
            btnRotate2.Enabled = True
        Else
            btnRotate2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This box and chkTCNo are kept mutually exclusive, so only one grouping mode is active.
    ''' </summary>
    Private Sub chkMusteriNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkMusteriNo.CheckedChanged
        If chkMusteriNo.Checked Then
            chkTCNo.Checked = False
        End If
    End Sub

    Private Sub chkTCNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkTCNo.CheckedChanged
        If chkTCNo.Checked Then
            chkMusteriNo.Checked = False
        End If
    End Sub
End Class
