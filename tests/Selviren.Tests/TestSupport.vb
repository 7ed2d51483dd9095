Imports System.Reflection
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

''' <summary>
''' Helpers several test classes share: phonebook on 127.0.0.1 (latin5, as the program connects), the modal
''' dialogs and Mono message boxes a test answers, and form handlers called as the controls call them.
''' </summary>
Friend Module TestSupport

    Const Db As String = "server=127.0.0.1;user=asistan;database=phonebook;port=3306;password=YOUR_DB_PASSWORD;Character Set=latin5"

    ''' <summary>Runs SQL with parameters @p0, @p1, … and returns the first value.</summary>
    Function Sql(text As String, ParamArray values() As Object) As Object
        Using conn As New MySqlConnection(Db)
            Dim cmd As New MySqlCommand(text, conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            conn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Runs SQL with parameters @p0, @p1, … and returns the rows it reads.</summary>
    Function Q(sql As String, ParamArray p() As Object) As DataTable
        Using c As New MySqlConnection(Db)
            Dim da As New MySqlDataAdapter(sql, c)
            For i = 0 To p.Length - 1
                da.SelectCommand.Parameters.AddWithValue("@p" & i, p(i))
            Next
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Using
    End Function

    Function Ctl(f As Form, name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Runs the form's own event handler, as a click on the button would.</summary>
    Sub Click(f As Form, handler As String)
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
    End Sub

    ''' <summary>A message box's text (Mono keeps it in msgbox_text).</summary>
    Function MessageText(box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    ''' <summary>Dialog handlers still waiting; a failed test's must not catch the next test's dialogs.</summary>
    ReadOnly Pending As New List(Of Timer)

    Sub StopPending()
        For Each t In Pending
            t.Stop()
        Next
        Pending.Clear()
    End Sub

    ''' <summary>Handles the next modal form (a child dialog or a message box) once it is shown.</summary>
    Sub OnNextDialog(handle As Action(Of Form))
        Dim t As New Timer With {.Interval = 100}
        Pending.Add(t)
        AddHandler t.Tick, Sub()
                               Dim modal = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                               If modal IsNot Nothing Then
                                   t.Stop()
                                   handle(modal)
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Answers the next message box and returns its text.</summary>
    Function OnNextMessage(answer As DialogResult) As Func(Of String)
        Dim text As String = Nothing
        OnNextDialog(Sub(box)
                         text = MessageText(box)
                         box.DialogResult = answer
                     End Sub)
        Return Function() text
    End Function

    ''' <summary>Calls a grid button handler as the grid does: the sender's EditValue is the row's id.</summary>
    Sub GridButton(frm As Form, handler As String, id As Object)
        Dim cell As New TextEdit With {.EditValue = id}
        frm.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {cell, Nothing})
    End Sub
End Module
