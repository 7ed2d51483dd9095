' Provides a design-time drop-down editor for a Corners flags property: it lists four corner names
' as check boxes, pre-checked from the edited CustomButton's RoundCorners, and combines the
' checked names back into one Corners value. LstItem pairs a name with an integer but displays
' only the integer.
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms.Design

Class Buttonx

End Class

Public Class RoundCornersEditor

    Inherits UITypeEditor

    Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle

        Return UITypeEditorEditStyle.DropDown

    End Function

    Public Overrides Function EditValue(context As ITypeDescriptorContext, provider As IServiceProvider, value As Object) As Object

        ' Anything other than a Corners value, or a missing provider, passes back unchanged.
        If TypeOf (value) IsNot Corners OrElse provider Is Nothing Then Return value

        Dim Presenter As IWindowsFormsEditorService = CType(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)

        If Presenter IsNot Nothing Then

            Dim ListBox As New CheckedListBox() With {.BorderStyle = System.Windows.Forms.BorderStyle.None,
                                                      .CheckOnClick = True}

            ' An item starts checked when that corner's bit is set on the edited instance. Item
            ' texts must match Corners member names, because the loop below parses them back.
            ListBox.Items.Add("TopLeft", (DirectCast(context.Instance, CustomButton).RoundCorners And Corners.TopLeft) = Corners.TopLeft)
            ListBox.Items.Add("TopRight", (DirectCast(context.Instance, CustomButton).RoundCorners And Corners.TopRight) = Corners.TopRight)
            ListBox.Items.Add("BottomLeft", (DirectCast(context.Instance, CustomButton).RoundCorners And Corners.BottomLeft) = Corners.BottomLeft)
            ListBox.Items.Add("BottomRight", (DirectCast(context.Instance, CustomButton).RoundCorners And Corners.BottomRight) = Corners.BottomRight)

            ' Blocks until the drop-down closes, so the checked items read next are the user's
            ' final choice.
            Presenter.DropDownControl(ListBox)

            ' Starts with no bits set, so unchecking everything returns the zero Corners value.
            Dim selectedCorners As Corners

            For Each checkedItem As Object In ListBox.CheckedItems

                ' For example, checking TopLeft and BottomRight yields Corners.TopLeft Or
                ' Corners.BottomRight.
                selectedCorners = selectedCorners Or CType([Enum].Parse(GetType(Corners), checkedItem.ToString()), Corners)

            Next

            ListBox.Dispose()

            Presenter.CloseDropDown()

            Return selectedCorners

        Else

            Return value

        End If

    End Function


End Class

Public Class LstItem
    Private _Name As String
    Private _Value As Integer

    Public Sub New(Name As String, Value As Integer)
        _Name = Name
        _Value = Value
    End Sub
    Public Overrides Function ToString() As String
        ' Shows the value rather than the name, so Value 5 displays as "5".
        Return CStr(_Value)
    End Function
End Class
