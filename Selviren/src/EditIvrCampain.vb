Option Compare Text

Imports MySql.Data.MySqlClient

''' <summary>
''' Voice-message campaign (MCampains) and its customers (MCampainItems). The campaign runs by
''' itself once saved: frmMain's tmrIvr starts an iDialer for it inside its date and hour window.
''' </summary>
Public Class EditIvrCampain
    ''' <summary>
    ''' MCampainId to edit. 0 makes a new campaign on save.
    ''' </summary>
    Public Id As Integer = 0
    ''' <summary>
    ''' Where the customers come from: the picker's view after btnSelectCustomers, or a report's
    ''' view handed in before RecreateCampaing. Its shown rows, in shown order, become the items.
    ''' </summary>
    Public dgv As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' The items bound to dgCampainItems, with the column set of the MCampainItems query. FillItems
    ''' reloads them from the database, and AddItems replaces their rows from dgv.
    ''' </summary>
    Private dtItems As DataTable
    ''' <summary>
    ''' Set when the customers were picked again, so saving replaces the stored items.
    ''' </summary>
    Private ItemsChanged As Boolean = False

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub EditIvrCampain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The list position is the stored Status: 0 passive, 1 active, 2 finished.
        ddlStatus.Properties.Items.Add(New CmbItem("Pasif", 0))
        ddlStatus.Properties.Items.Add(New CmbItem("Aktif", 1))
        ddlStatus.Properties.Items.Add(New CmbItem("Tamamlandı", 2))
        ' -1 dials Phone0 to Phone2 in turn; 0 to 2 dials only that phone (iDialer.Start).
        ddlCallOwnList.Properties.Items.Add(New CmbItem("Tüm Telefonlar", -1))
        ddlCallOwnList.Properties.Items.Add(New CmbItem("Cep Telefonu", 0))
        ddlCallOwnList.Properties.Items.Add(New CmbItem("İş Telefonu", 1))
        ddlCallOwnList.Properties.Items.Add(New CmbItem("Ev Telefonu", 2))
        ' Index 1 selects Aktif and index 0 selects all phones (-1), the defaults for a new
        ' campaign.
        ddlStatus.SelectedIndex = 1
        ddlCallOwnList.SelectedIndex = 0
        txtStartDate.DateTime = Now.Date
        txtEndDate.DateTime = Now.Date
        ' Hours are four-digit HHmm text; saving turns "0900" into the integer 900.
        txtStartHour.Text = "0900"
        txtEndHour.Text = "1800"
        ' Trunks and queues are listed first so that FillCampain can select the stored ones.
        FillTrunks()
        FillQueues()
        If Id > 0 Then
            FillCampain()
        End If
        ' RecreateCampaing may have filled the items already, before the form was shown.
        If dtItems Is Nothing Then FillItems()
        ' The grid and count show whichever item set was loaded last.
        dgCampainItems.DataSource = dtItems
        lblRecordCount.Text = "Kayıt Sayısı : " & dtItems.Rows.Count
    End Sub

    ''' <summary>
    ''' Each call returns a new, closed connection, and each caller opens and closes its own.
    ''' </summary>
    Private Function Baglanti() As MySqlConnection
        Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
        Return New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
    End Function

    ''' <summary>
    ''' "Otomatik" sends the call through the PBX's own outbound routes; the others are the PBX
    ''' trunks as "tech/channelid", the form the dialer puts before the phone number.
    ''' </summary>
    Private Sub FillTrunks()
        ddlTrunk.Properties.Items.Add(New CmbItem2("Otomatik", "Otomatik"))
        Try
            Dim conn = Baglanti()
            ' The phonebook connection reads the PBX table by naming the asterisk database, so one
            ' login serves both.
            Dim cmd As New MySqlCommand("select CONCAT(t.tech,'/',t.channelid) Trunk from asterisk.trunks t", conn)
            conn.Open()
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            Do While dr.Read
                ddlTrunk.Properties.Items.Add(New CmbItem2(dr("Trunk"), dr("Trunk")))
            Loop
            conn.Close()
        Catch ex As Exception
            ' A failed read leaves only Otomatik in the list.
            ex.ToString()
        End Try
        ddlTrunk.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The number the answered call is sent to: a PBX queue or an extension.
    ''' </summary>
    Private Sub FillQueues()
        Try
            Dim conn = Baglanti()
            ' Queues and extensions are merged into one list tagged by type, and one-character
            ' extensions are left out.
            Dim cmd As New MySqlCommand("Select extension,descr Name,'queue' QueueType From asterisk.queues_config Union All Select extension,name,'extension' From asterisk.users Where length(extension)>1", conn)
            conn.Open()
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            Do While dr.Read
                ' Non-numeric numbers are skipped because the item value is the number as a Long.
                If IsNumeric(dr("extension")) Then
                    ddlQueue.Properties.Items.Add(New ComboBoxItemWithTypeAndLongValue(dr("extension") & " " & ChkNullString(dr("Name"), ""), CLng(dr("extension")), dr("QueueType")))
                End If
            Loop
            conn.Close()
        Catch ex As Exception
            ex.ToString()
        End Try
        ' With no entries the box stays empty and saving is refused.
        If ddlQueue.Properties.Items.Count > 0 Then ddlQueue.SelectedIndex = 0
    End Sub

    Private Sub FillCampain()
        Try
            Dim conn = Baglanti()
            Dim cmd As New MySqlCommand("Select * From MCampains Where MCampainId=@MCampainId", conn)
            cmd.Parameters.AddWithValue("@MCampainId", Id)
            conn.Open()
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            If dr.Read Then
                txtCampainName.Text = ChkNullString(dr("CampainName"), "")
                ' The stored Status is used as the list index directly; NULL becomes 1, Aktif.
                ddlStatus.SelectedIndex = ChkNullToNumber(dr("Status"), 1)
                txtStartDate.DateTime = ChkNullDate(dr("StartDate"), Now.Date)
                txtEndDate.DateTime = ChkNullDate(dr("EndDate"), Now.Date)
                ' Stored integers are padded back to four digits, so 900 shows as "0900".
                txtStartHour.Text = CInt(ChkNullToNumber(dr("StartHour"), 900)).ToString("0000")
                txtEndHour.Text = CInt(ChkNullToNumber(dr("EndHour"), 1800)).ToString("0000")
                txtMaxChannel.EditValue = ChkNullToNumber(dr("MaxChannel"), 1)
                txtMaxRetry.EditValue = ChkNullToNumber(dr("MaxRetry"), 1)
                ' Stored values -1 to 2 shift by one to list positions 0 to 3. A stored 1 selects
                ' index 2, İş Telefonu, and NULL selects all phones.
                ddlCallOwnList.SelectedIndex = ChkNullToNumber(dr("CallOwnList"), -1) + 1
                Dim trunk As String = ChkNullString(dr("Trunk"), "Otomatik")
                ' The selection is cleared first so that a trunk found in the list can be told
                ' apart from one that is not.
                ddlTrunk.SelectedIndex = -1
                For Each item As CmbItem2 In ddlTrunk.Properties.Items
                    If item.Value = trunk Then ddlTrunk.SelectedItem = item
                Next
                ' A stored trunk no longer on the PBX is added as an entry, so saving keeps it
                ' unchanged.
                If ddlTrunk.SelectedIndex = -1 Then
                    ddlTrunk.Properties.Items.Add(New CmbItem2(trunk, trunk))
                    ddlTrunk.SelectedIndex = ddlTrunk.Properties.Items.Count - 1
                End If
                If Not IsDBNull(dr("Queue")) Then
                    ddlQueue.SelectedIndex = -1
                    For Each item As ComboBoxItemWithTypeAndLongValue In ddlQueue.Properties.Items
                        ' The match is on the numeric value, not on the label.
                        If item.Value = dr("Queue") Then ddlQueue.SelectedItem = item
                    Next
                    If ddlQueue.SelectedIndex = -1 Then
                        ' An unlisted stored queue is added with its saved name and an empty type,
                        ' so the campaign keeps pointing at it.
                        ddlQueue.Properties.Items.Add(New ComboBoxItemWithTypeAndLongValue(dr("Queue") & " " & ChkNullString(dr("QueueName"), ""), dr("Queue"), ""))
                        ddlQueue.SelectedIndex = ddlQueue.Properties.Items.Count - 1
                    End If
                End If
            End If
            conn.Close()
            ' Loading the items here means Load finds dtItems set and does not read them a second
            ' time.
            FillItems()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Hata")
        End Try
    End Sub

    ''' <summary>
    ''' The campaign's stored items. With Id 0 no row matches, which still gives the empty table
    ''' with the item columns.
    ''' </summary>
    Private Sub FillItems()
        ' Rows are ordered by MCampainItemId, so the grid shows items in the order they were
        ' inserted, which is the order of the source view.
        Dim da As New MySqlDataAdapter("Select CustomerId,GroupName,FileNo,Name0,Phone0,Phone1,Phone2,Total,Agent,Result From MCampainItems Where MCampainId=@MCampainId Order by MCampainItemId", Baglanti())
        da.SelectCommand.Parameters.AddWithValue("@MCampainId", Id)
        Dim ds As New DataSet
        da.Fill(ds)
        dtItems = ds.Tables(0)
    End Sub

    ''' <summary>
    ''' Copies the rows dgv shows into the items. Columns the source lacks stay empty, and a
    ''' recreated campaign starts with no results.
    ''' </summary>
    Private Sub AddItems()
        If dtItems Is Nothing Then FillItems()
        ' Picking again replaces the whole list rather than adding to it.
        dtItems.Rows.Clear()
        ' RowCount and GetRow walk the rows as the view shows them, so its filter and sort decide
        ' which customers are taken and in what order.
        For i As Integer = 0 To dgv.RowCount - 1
            Dim drv As DataRowView = dgv.GetRow(i)
            Dim dr As DataRow = dtItems.NewRow
            For Each c As DataColumn In dtItems.Columns
                ' Result is never copied, and a column the source table lacks stays DBNull.
                If Not c.ColumnName = "Result" AndAlso drv.Row.Table.Columns.Contains(c.ColumnName) Then
                    dr(c.ColumnName) = drv(c.ColumnName)
                End If
            Next
            dtItems.Rows.Add(dr)
        Next
        ' This marks the items for rewriting on save.
        ItemsChanged = True
        dgCampainItems.DataSource = dtItems
        lblRecordCount.Text = "Kayıt Sayısı : " & dtItems.Rows.Count
    End Sub

    ''' <summary>
    ''' Called by the reports before ShowDialog, with dgv set to the report's view: the rows it
    ''' shows become a new campaign.
    ''' </summary>
    Public Sub RecreateCampaing()
        ' Id 0 makes the next save insert a new MCampains row rather than update the source
        ' campaign.
        Id = 0
        AddItems()
    End Sub

    Private Sub btnSelectCustomers_Click(sender As Object, e As EventArgs) Handles btnSelectCustomers.Click
        Dim fm As New SelectCustomers
        ' "M" is passed to the picker as the campaign type for this form.
        fm.CampainType = "M"
        If fm.ShowDialog = DialogResult.OK Then
            dgv = fm.dgvCustomers
            AddItems()
        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If txtCampainName.Text.Trim = "" Then
            MessageBox.Show("Kampanya adını giriniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' A campaign with no items cannot be saved.
        If dtItems Is Nothing OrElse dtItems.Rows.Count = 0 Then
            MessageBox.Show("Kampanyaya föy seçiniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If ddlQueue.SelectedItem Is Nothing Then
            MessageBox.Show("Kuyruk seçiniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            Dim conn = Baglanti()
            Dim sql As String
            ' A new campaign returns its generated id through LAST_INSERT_ID. Only the insert sets
            ' UserId, and DialedCount starts at 0.
            If Id = 0 Then
                sql = "Insert Into MCampains(UserId,Status,CampainName,StartDate,EndDate,StartHour,EndHour,Trunk,Queue,QueueName,MaxChannel,MaxRetry,RecordCount,DialedCount,CallOwnList) " &
                      "Values(@UserId,@Status,@CampainName,@StartDate,@EndDate,@StartHour,@EndHour,@Trunk,@Queue,@QueueName,@MaxChannel,@MaxRetry,@RecordCount,0,@CallOwnList); Select LAST_INSERT_ID();"
            Else
                sql = "Update MCampains Set Status=@Status,CampainName=@CampainName,StartDate=@StartDate,EndDate=@EndDate,StartHour=@StartHour,EndHour=@EndHour,Trunk=@Trunk,Queue=@Queue,QueueName=@QueueName,MaxChannel=@MaxChannel,MaxRetry=@MaxRetry,RecordCount=@RecordCount,CallOwnList=@CallOwnList Where MCampainId=@MCampainId"
            End If
            Dim queue As ComboBoxItemWithTypeAndLongValue = ddlQueue.SelectedItem
            Dim cmd As New MySqlCommand(sql, conn)
            ' UserId is taken from AgentNumber; an update leaves the stored value as it was.
            cmd.Parameters.AddWithValue("@UserId", AgentNumber)
            cmd.Parameters.AddWithValue("@Status", ddlStatus.SelectedIndex)
            cmd.Parameters.AddWithValue("@CampainName", txtCampainName.Text.Trim)
            cmd.Parameters.AddWithValue("@StartDate", txtStartDate.DateTime.ToString("yyyy-MM-dd"))
            cmd.Parameters.AddWithValue("@EndDate", txtEndDate.DateTime.ToString("yyyy-MM-dd"))
            ' The hour boxes must hold digits: "0900" becomes 900, and non-numeric text throws,
            ' which the handler below reports.
            cmd.Parameters.AddWithValue("@StartHour", CInt(txtStartHour.Text))
            cmd.Parameters.AddWithValue("@EndHour", CInt(txtEndHour.Text))
            ' The value is either "Otomatik" or a "tech/channelid" trunk string.
            cmd.Parameters.AddWithValue("@Trunk", ddlTrunk.SelectedItem.Value)
            cmd.Parameters.AddWithValue("@Queue", queue.Value)
            ' QueueName keeps the list label, the number followed by the queue or extension name.
            cmd.Parameters.AddWithValue("@QueueName", queue.ToString)
            cmd.Parameters.AddWithValue("@MaxChannel", CInt(txtMaxChannel.EditValue))
            cmd.Parameters.AddWithValue("@MaxRetry", CInt(txtMaxRetry.EditValue))
            ' RecordCount is the number of items at save time.
            cmd.Parameters.AddWithValue("@RecordCount", dtItems.Rows.Count)
            cmd.Parameters.AddWithValue("@CallOwnList", CType(ddlCallOwnList.SelectedItem, CmbItem).ValueProp)
            cmd.Parameters.AddWithValue("@MCampainId", Id)
            conn.Open()
            If Id = 0 Then
                ' Id now holds the new campaign's id, so the items below attach to it, and
                ' pressing OK again after a later failure updates rather than inserts.
                Id = CInt(cmd.ExecuteScalar)
            Else
                cmd.ExecuteNonQuery()
            End If
            ' Unchanged items are left alone, so stored items keep their Result values.
            If ItemsChanged Then
                ' Stored items are removed before the new list is written, so the campaign ends
                ' with exactly the rows in dtItems.
                Dim del As New MySqlCommand("Delete From MCampainItems Where MCampainId=@MCampainId and MCampainItemId>0", conn)
                del.Parameters.AddWithValue("@MCampainId", Id)
                del.ExecuteNonQuery()
                For Each dr As DataRow In dtItems.Rows
                    ' There is one insert per item on the already open connection, and Result is
                    ' not written.
                    Dim ins As New MySqlCommand("Insert Into MCampainItems(MCampainId,CustomerId,GroupName,FileNo,Name0,Phone0,Phone1,Phone2,Total,Agent) Values(@MCampainId,@CustomerId,@GroupName,@FileNo,@Name0,@Phone0,@Phone1,@Phone2,@Total,@Agent)", conn)
                    ins.Parameters.AddWithValue("@MCampainId", Id)
                    For Each f As String In {"CustomerId", "GroupName", "FileNo", "Name0", "Phone0", "Phone1", "Phone2", "Total", "Agent"}
                        ins.Parameters.AddWithValue("@" & f, dr(f))
                    Next
                    ins.ExecuteNonQuery()
                Next
            End If
            conn.Close()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Any error shows the exception and keeps the form open; a campaign row already
            ' inserted stays, and Id keeps its new value.
            MessageBox.Show(ex.ToString, "Hata")
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
