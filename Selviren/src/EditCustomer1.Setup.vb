' Prepares the customer editing form. LoadCustomer fills the type, group and status lists, runs
' the bind, note and city loaders, and then switches the delete columns and call buttons on or
' off. Option Compare Text makes the string tests here ignore case.
Option Compare Text

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.ServiceModel.Channels
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Controls
Imports System.ServiceModel
Imports System.Xml.XPath
Imports System.Data.SqlClient

Partial Public Class EditCustomer1
    Inherits System.Windows.Forms.Form

    Public Id As Integer = 0

    Private WithEvents lblLastQueryDate As Label
    Private WithEvents Label7 As Label

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the status dropdown from the comma-separated FileStatusDb setting and skips blank
    ''' segments, so "A,,B" gives the two items A and B. If the setting is not set, it adds a fixed
    ''' list of seven statuses, each using the same text for display and value. Any error is shown
    ''' as full exception text in a message box.
    ''' </summary>
    Private Sub LoadStatus()
        Try
            If FileStatusDb <> "" Then
                Dim bolunecek As String() = FileStatusDb.Split(",")
                Dim str As String
                For i As Integer = 0 To bolunecek.Length - 1
                    str = bolunecek(i)
                    If str <> "" Then
                        ddlFileStatus2.Properties.Items.Add(New CmbItem2(str, str))
                    End If
                Next
            Else
                ddlFileStatus2.Properties.Items.Add(New CmbItem2("ARANACAK", "ARANACAK"))
                ddlFileStatus2.Properties.Items.Add(New CmbItem2("ARAŞTIRMA", "ARAŞTIRMA"))
                ddlFileStatus2.Properties.Items.Add(New CmbItem2("KONTROL", "KONTROL"))
                ddlFileStatus2.Properties.Items.Add(New CmbItem2("NOT BIRAKILDI", "NOT BIRAKILDI"))
                ddlFileStatus2.Properties.Items.Add(New CmbItem2("OLUMSUZ", "OLUMSUZ"))
                ddlFileStatus2.Properties.Items.Add(New CmbItem2("ÖDEME SÖZÜ", "ÖDEME SÖZÜ"))
                ddlFileStatus2.Properties.Items.Add(New CmbItem2("ULAŞILAMADI", "ULAŞILAMADI"))
            End If
            ' Both date pickers reject times earlier than the moment the form loads.
            txtNextCallDate.Properties.MinValue = Now
            txtPromiseDate.Properties.MinValue = Now
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The lists are filled before bind and bindNotes run. Save, add-note and add-promise stay
    ''' disabled after loading until other code enables them.
    ''' </summary>
    Public Sub LoadCustomer()
        ddlType.Items.Add(New CmbItem2("Kişi", "PERSON"))
        ddlType.Items.Add(New CmbItem2("Kurum", "CORPORATION"))
        LoadGroups()
        LoadStatus()
        bind()
        bindNotes()
        btnSave.Enabled = False
        btnAddNote.Enabled = False
        btnAddPromise.Enabled = False

        ' IsEditor and IsPhoneActive are strings compared to "True", so any other value hides the
        ' delete columns or disables the call buttons.
        If IsEditor = "True" Then
            colDeletePayment.Visible = True
            colDeleteNote.Visible = True
            colDelete118.Visible = True
        Else
            colDeletePayment.Visible = False
            colDeleteNote.Visible = False
            colDelete118.Visible = False
        End If
        ddlGroup.Focus()
        Load118Citys()
        If IsPhoneActive = "True" Then
            btnCall0.Enabled = True
            btnCall1.Enabled = True
            btnCall2.Enabled = True
            btnCall3.Enabled = True
            btnCall4.Enabled = True
            btnCall5.Enabled = True
        Else
            btnCall0.Enabled = False
            btnCall1.Enabled = False
            btnCall2.Enabled = False
            btnCall3.Enabled = False
            btnCall4.Enabled = False
            btnCall5.Enabled = False
        End If
    End Sub

End Class
