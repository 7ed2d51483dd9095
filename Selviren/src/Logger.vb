' Appends tab-separated log entries to one text file per day in a Log folder under the
' application's startup directory. The constructor creates that folder when it is missing, so the
' path WriteLog builds exists. Each WriteLog call opens the file, writes one line and closes it,
' and any exception inside it is swallowed, so logging cannot raise an error to the caller.
Imports Models
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraTab.Drawing
Imports DevExpress.XtraTab.ViewInfo
Imports DevExpress.XtraSplashScreen
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors


Public Class Logger
    Public Sub New()
        If Not System.IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Log") Then
            System.IO.Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\Log")
        End If
    End Sub
    Public Sub WriteLog(ByVal [Source] As String, ByVal Parameters As String, ByVal TextValue As String)
        Try
            Dim strPath As String
            ' The file name is the current-culture short date with slashes and backslashes turned
            ' into dots, so a date shown as dd/MM/yyyy becomes dd.MM.yyyy.txt and all entries of
            ' one day share a file.
            strPath = System.Windows.Forms.Application.StartupPath & "\Log\" & Now.ToShortDateString.Replace("\", ".").Replace("/", ".") & ".txt"
            Dim SW As IO.StreamWriter
            If Not IO.File.Exists(strPath) Then
                SW = IO.File.CreateText(strPath)
            Else
                SW = IO.File.AppendText(strPath)
            End If
            ' Columns are timestamp, source, parameters and text, separated by tabs; a tab inside
            ' any value shifts the columns that follow it.
            SW.WriteLine(DateTime.Now.ToString("yyyy.MM.dd HH:mm:ss") & ControlChars.Tab & Source & ControlChars.Tab & Parameters & ControlChars.Tab & TextValue)
            SW.Close()
        Catch ex As Exception
        End Try
    End Sub

End Class
