Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D

''' <summary>
''' Köşeleri RoundCorners ile seçilen düğme; seçilen köşeler Region ile yuvarlatılır.
''' RoundCorners tasarımcıda RoundCornersEditor (Buttonx.vb) ile düzenlenir.
''' </summary>
Public Class CustomButton
    Inherits Button

    ''' <summary>
    ''' Flags of the corners to round; None keeps the button's full rectangle.
    ''' </summary>
    Private _RoundCorners As Corners = Corners.None

    <Editor(GetType(RoundCornersEditor), GetType(UITypeEditor)), DefaultValue(GetType(Corners), "None")>
    Public Property RoundCorners As Corners
        Get
            Return _RoundCorners
        End Get
        Set(value As Corners)
            _RoundCorners = value
            ' Rebuilds the region at once, so a change shows without waiting for a resize.
            SetRegion()
        End Set
    End Property

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        ' Arcs depend on Width and Height, so each resize rebuilds the region.
        SetRegion()
    End Sub

    Private Sub SetRegion()
        If _RoundCorners = Corners.None Then
            Region = Nothing
            Return
        End If
        ' The arc box is capped at 8 and at the shorter side: 100x30 gives 8, and a 5-pixel-high
        ' button gives 5.
        Dim d As Integer = Math.Min(8, Math.Min(Width, Height))
        Dim path As New GraphicsPath()
        ' Corners go clockwise from top-left; an unrounded corner adds a zero-length line at its
        ' point so the outline still reaches it.
        If (_RoundCorners And Corners.TopLeft) = Corners.TopLeft Then path.AddArc(0, 0, d, d, 180, 90) Else path.AddLine(0, 0, 0, 0)
        If (_RoundCorners And Corners.TopRight) = Corners.TopRight Then path.AddArc(Width - d, 0, d, d, 270, 90) Else path.AddLine(Width, 0, Width, 0)
        If (_RoundCorners And Corners.BottomRight) = Corners.BottomRight Then path.AddArc(Width - d, Height - d, d, d, 0, 90) Else path.AddLine(Width, Height, Width, Height)
        If (_RoundCorners And Corners.BottomLeft) = Corners.BottomLeft Then path.AddArc(0, Height - d, d, d, 90, 90) Else path.AddLine(0, Height, 0, Height)
        ' CloseFigure joins the bottom-left corner back to the top-left one.
        path.CloseFigure()
        Region = New Region(path)
    End Sub
End Class
