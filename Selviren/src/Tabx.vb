' A WinForms TabControl that paints its own tabs and shows its parent's background through its
' empty areas. OnPaint drives the work. It paints the parent-derived background, then PaintTab
' handles each tab: GetPath builds the outline, which is filled and bordered before the text and
' any ImageList icon are drawn. Last, it frames the page area and erases the frame beneath the
' selected tab. Color properties keep their values in private fields and repaint on change. Font
' and tab-height changes go through OnFontChanged, which sends the font to the native window and
' resets ItemSize. The selection handlers keep disabled pages from staying selected.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors

<ToolboxBitmap(GetType(TabControl))>
Public Class CustomTabControl
    Inherits TabControl

    ''' <summary>
    ''' These are Windows message numbers sent through SendMessage. With WM_SETFONT the font handle
    ''' goes in wParam, and a nonzero lParam asks the window to redraw.
    ''' </summary>
    Private Const WM_SETFONT As Integer = 48
    Private Const WM_FONTCHANGE As Integer = &H1D

    ''' <summary>
    ''' Starts as Framework, so the constructor turns on user painting.
    ''' </summary>
    Private _DisplayManager As TabControlDisplayManager = TabControlDisplayManager.Framework

    ''' <summary>
    ''' Native SendMessage, called from OnFontChanged to hand the control's font to the underlying
    ''' window.
    ''' </summary>
    <DllImport("user32.dll")>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Framework means this class draws the tabs with UserPaint on; Default leaves drawing to the
    ''' native control.
    ''' </summary>
    Public Enum TabControlDisplayManager
        [Default]
        Framework
    End Enum

    ''' <summary>
    ''' The setter switches UserPaint and resets the tab metrics. Framework gives ItemSize height 15
    ''' and horizontal padding 9; Default gives ItemSize 0,0 and padding 6,3. OnFontChanged replaces
    ''' ItemSize with a font-based size whenever it runs afterwards.
    ''' </summary>
    <Category("Appearance"), DefaultValue(GetType(TabControlDisplayManager), "Framework")> _
    Public Property DisplayManager() As TabControlDisplayManager
        Get
            Return _DisplayManager
        End Get
        Set(ByVal value As TabControlDisplayManager)
            _DisplayManager = value

            If (_DisplayManager.Equals(TabControlDisplayManager.Framework)) Then
                SetStyle(ControlStyles.UserPaint, True)
                MyBase.ItemSize = New Size(0, 15)
                MyBase.Padding = New Point(9, 0)
            Else
                MyBase.ItemSize = New Size(0, 0)
                MyBase.Padding = New Point(6, 3)
                SetStyle(ControlStyles.UserPaint, False)
            End If
        End Set
    End Property

    Private iBackColor As Color = SystemColors.ControlLightLight
    ''' <summary>
    ''' Keeps the value in iBackColor rather than in the base property, and repaints on each change.
    ''' </summary>
    Overrides Property BackColor() As Color
        Get
            Return iBackColor
        End Get
        Set(ByVal value As Color)
            iBackColor = value
            Invalidate()
        End Set
    End Property

    Private iBackColorGradient1 As Color = SystemColors.ControlLightLight
    ''' <summary>
    ''' Start and end colors of the vertical gradient that fills Bounds when the control has no
    ''' parent or is shown in the designer.
    ''' </summary>
    Public Property BackColorGradient1() As Color
        Get
            Return iBackColorGradient1
        End Get
        Set(ByVal value As Color)
            iBackColorGradient1 = value
            Invalidate()
        End Set
    End Property

    Private iBackColorGradient2 As Color = SystemColors.ControlLight
    Public Property BackColorGradient2() As Color
        Get
            Return iBackColorGradient2
        End Get
        Set(ByVal value As Color)
            iBackColorGradient2 = value
            Invalidate()
        End Set
    End Property

    Private iBorderColor As Color = ThemedColors.ToolBorder
    Public Property BorderColor() As Color
        Get
            Return iBorderColor
        End Get
        Set(ByVal value As Color)
            iBorderColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Extra pixels added to Font.Height to give the tab height. With the default 20 and a font 13
    ''' pixels high, ItemSize becomes 0 by 33. The setter calls OnFontChanged so the new height
    ''' applies at once.
    ''' </summary>
    Private iTabHeightIncrementor As Integer = 20
    Public Property TabHeightIncrementor() As Integer
        Get
            Return iTabHeightIncrementor
        End Get
        Set(ByVal value As Integer)
            iTabHeightIncrementor = value
            OnFontChanged(New EventArgs())
        End Set
    End Property

    ''' <summary>
    ''' Gradient used by PaintTabBackground for the tab at SelectedIndex; the two
    ''' TabBackColorGradient colors below fill every other tab.
    ''' </summary>
    Private iTabActiveBackColorGradient1 As Color = SystemColors.ControlLightLight
    Public Property TabActiveBackColorGradient1() As Color
        Get
            Return iTabActiveBackColorGradient1
        End Get
        Set(ByVal value As Color)
            iTabActiveBackColorGradient1 = value
            Invalidate()
        End Set
    End Property

    Private iTabActiveBackColorGradient2 As Color = SystemColors.ControlLightLight
    Public Property TabActiveBackColorGradient2() As Color
        Get
            Return iTabActiveBackColorGradient2
        End Get
        Set(ByVal value As Color)
            iTabActiveBackColorGradient2 = value
            Invalidate()
        End Set
    End Property

    Private iTabBackColorGradient1 As Color = SystemColors.Control
    Public Property TabBackColorGradient1() As Color
        Get
            Return iTabBackColorGradient1
        End Get
        Set(ByVal value As Color)
            iTabBackColorGradient1 = value
            Invalidate()
        End Set
    End Property

    Private iTabBackColorGradient2 As Color = SystemColors.ControlDark
    Public Property TabBackColorGradient2() As Color
        Get
            Return iTabBackColorGradient2
        End Get
        Set(ByVal value As Color)
            iTabBackColorGradient2 = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Outline color for unselected tabs in PaintTabBorder; TabActiveBorderColor is used for the
    ''' selected one.
    ''' </summary>
    Private iTabBorderColor As Color = SystemColors.ControlDark
    Public Property TabBorderColor() As Color
        Get
            Return iTabBorderColor
        End Get
        Set(ByVal value As Color)
            iTabBorderColor = value
            Invalidate()
        End Set
    End Property

    Private iTabActiveBorderColor As Color = ThemedColors.ToolBorder
    Public Property TabActiveBorderColor() As Color
        Get
            Return iTabActiveBorderColor
        End Get
        Set(ByVal value As Color)
            iTabActiveBorderColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Text colors chosen by PaintTabText according to whether the tab's page is Enabled.
    ''' </summary>
    Private iTabDisabledForeColor As Color = SystemColors.ControlDark
    Public Property TabDisabledForeColor() As Color
        Get
            Return iTabDisabledForeColor
        End Get
        Set(ByVal value As Color)
            iTabDisabledForeColor = value
            Invalidate()
        End Set
    End Property

    Private iTabEnabledForeColor As Color = SystemColors.ControlText
    Public Property TabEnabledForeColor() As Color
        Get
            Return iTabEnabledForeColor
        End Get
        Set(ByVal value As Color)
            iTabEnabledForeColor = value
            Invalidate()
        End Set
    End Property

    Private iMouseOverTabIndex As Integer = -1

    ''' <summary>
    ''' Field initializers run before this body, so _DisplayManager is always Framework here and the
    ''' branch always runs, matching the Framework case of the DisplayManager setter.
    ''' </summary>
    Public Sub New()
        If (_DisplayManager.Equals(TabControlDisplayManager.Framework)) Then
            SetStyle(ControlStyles.UserPaint, True)
            MyBase.ItemSize = New Size(0, 15)
            MyBase.Padding = New Point(9, 0)
        End If
        ' Double buffering composes each OnPaint off screen before showing it. ResizeRedraw
        ' repaints the whole control on every size change, since the tab outlines and page frame
        ' depend on the full layout.
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        ResizeRedraw = True
    End Sub

    ''' <summary>
    ''' Builds one tab's outline from GetTabRect as a chain of connected lines, with one-pixel steps
    ''' rounding the top corners. The selected branch and the last branch add identical lines, so
    ''' only tab 0 differs: it starts one pixel in from the left and ends at Bottom on the right,
    ''' not Bottom+1. Tab 0 takes the first branch even when selected. For a non-first tab at
    ''' (0,0,80,20) the path runs from (0,21) up to (0,3), steps to (4,0), goes across to (76,0),
    ''' steps down to (80,3) and ends at (80,21).
    ''' </summary>
    Private Function GetPath(ByVal index As Integer) As GraphicsPath
        Try
            Dim graph As New Drawing2D.GraphicsPath()
            graph.Reset()
            Dim tabRect As Rectangle = GetTabRect(index)

            If index = 0 Then
                'fist tab - selected or not
                graph.AddLine(tabRect.Left + 1, tabRect.Bottom + 1, tabRect.Left + 1, tabRect.Bottom - tabRect.Height + 3)
                graph.AddLine(tabRect.Left + 1, tabRect.Bottom - tabRect.Height + 3, tabRect.Left + 2, tabRect.Bottom - tabRect.Height + 3)
                graph.AddLine(tabRect.Left + 2, tabRect.Bottom - tabRect.Height + 3, tabRect.Left + 2, tabRect.Bottom - tabRect.Height + 2)
                graph.AddLine(tabRect.Left + 2, tabRect.Bottom - tabRect.Height + 2, tabRect.Left + 2, tabRect.Bottom - tabRect.Height + 2)

                'top line
                graph.AddLine(tabRect.Left + 5, tabRect.Top, tabRect.Right - 5, tabRect.Top)

                graph.AddLine(tabRect.Right - 4, tabRect.Top + 1, tabRect.Right - 3, tabRect.Top + 1)
                graph.AddLine(tabRect.Right - 3, tabRect.Top + 1, tabRect.Right - 2, tabRect.Top + 2)
                graph.AddLine(tabRect.Right - 2, tabRect.Top + 2, tabRect.Right - 2, tabRect.Top + 3)
                graph.AddLine(tabRect.Right - 2, tabRect.Top + 3, tabRect.Right - 1, tabRect.Top + 3)
                graph.AddLine(tabRect.Right - 1, tabRect.Top + 3, tabRect.Right - 1, tabRect.Top + tabRect.Height)
            ElseIf index = SelectedIndex Then
                'left line
                graph.AddLine(tabRect.Left, tabRect.Bottom + 1, tabRect.Left, tabRect.Top + 3)
                graph.AddLine(tabRect.Left, tabRect.Top + 3, tabRect.Left + 1, tabRect.Top + 3)
                graph.AddLine(tabRect.Left + 1, tabRect.Top + 3, tabRect.Left + 1, tabRect.Top + 2)
                graph.AddLine(tabRect.Left + 1, tabRect.Top + 2, tabRect.Left + 2, tabRect.Top + 1)
                graph.AddLine(tabRect.Left + 2, tabRect.Top + 1, tabRect.Left + 3, tabRect.Top + 1)
                graph.AddLine(tabRect.Left + 3, tabRect.Top + 1, tabRect.Left + 4, tabRect.Top)

                'top line
                graph.AddLine(tabRect.Left + 4, tabRect.Top, tabRect.Right - 4, tabRect.Top)

                'right line
                graph.AddLine(tabRect.Right - 3, tabRect.Top + 1, tabRect.Right - 2, tabRect.Top + 1)
                graph.AddLine(tabRect.Right - 2, tabRect.Top + 1, tabRect.Right - 1, tabRect.Top + 2)
                graph.AddLine(tabRect.Right - 1, tabRect.Top + 2, tabRect.Right - 1, tabRect.Top + 3)
                graph.AddLine(tabRect.Right - 1, tabRect.Top + 3, tabRect.Right, tabRect.Top + 3)
                graph.AddLine(tabRect.Right, tabRect.Top + 3, tabRect.Right, tabRect.Bottom + 1)
            Else
                'left line
                graph.AddLine(tabRect.Left, tabRect.Bottom + 1, tabRect.Left, tabRect.Top + 3)
                graph.AddLine(tabRect.Left, tabRect.Top + 3, tabRect.Left + 1, tabRect.Top + 3)
                graph.AddLine(tabRect.Left + 1, tabRect.Top + 3, tabRect.Left + 1, tabRect.Top + 2)
                graph.AddLine(tabRect.Left + 1, tabRect.Top + 2, tabRect.Left + 2, tabRect.Top + 1)
                graph.AddLine(tabRect.Left + 2, tabRect.Top + 1, tabRect.Left + 3, tabRect.Top + 1)
                graph.AddLine(tabRect.Left + 3, tabRect.Top + 1, tabRect.Left + 4, tabRect.Top)

                'top line
                graph.AddLine(tabRect.Left + 4, tabRect.Top, tabRect.Right - 4, tabRect.Top)

                'right line
                graph.AddLine(tabRect.Right - 3, tabRect.Top + 1, tabRect.Right - 2, tabRect.Top + 1)
                graph.AddLine(tabRect.Right - 2, tabRect.Top + 1, tabRect.Right - 1, tabRect.Top + 2)
                graph.AddLine(tabRect.Right - 1, tabRect.Top + 2, tabRect.Right - 1, tabRect.Top + 3)
                graph.AddLine(tabRect.Right - 1, tabRect.Top + 3, tabRect.Right, tabRect.Top + 3)
                graph.AddLine(tabRect.Right, tabRect.Top + 3, tabRect.Right, tabRect.Bottom + 1)
            End If
            Return graph
        Catch ex As Exception
            Return GetPath(index)
        End Try
    End Function

    ''' <summary>
    ''' Order matters. The background comes first so the tabs draw over it. The page frame comes
    ''' after the tabs so its top edge crosses their bottoms, and the final step erases it under the
    ''' selected tab.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Me.PaintTransparentBackground(e.Graphics, Me.ClientRectangle)
        Dim i As Integer
        If TabCount > 0 Then
            For i = 0 To TabCount - 1
                PaintTab(e, i)
            Next
        End If

        ' The frame encloses the selected page, or page 0 when nothing is selected. It is grown by
        ' one pixel on each side so it sits just outside the page.
        Dim clientRect As Rectangle
        If TabCount > 0 Then
            clientRect = TabPages(0).Bounds
            If SelectedTab IsNot Nothing Then
                clientRect = SelectedTab.Bounds
            End If
            clientRect.Inflate(1, 1)
            ControlPaint.DrawBorder(e.Graphics, clientRect, iBorderColor, ButtonBorderStyle.Solid)
        End If

        ' Two lines in the selected page's BackColor cover the frame under the selected tab so the
        ' tab opens into its page. Tab 0 is inset by 2 pixels on each side and other tabs by 1,
        ' because tab 0's outline starts one pixel further in. With no selection (-1) there is
        ' nothing to merge.
        Select Case SelectedIndex
            Case -1
                Return
            Case 0
                Dim selectedTabPen As New Pen(SelectedTab.BackColor)
                Dim selectedTabRect As Rectangle = GetTabRect(SelectedIndex)
                Dim selectedRight As Integer = selectedTabRect.Right
                'Draw two lines to clear the border on the left and bottom
                e.Graphics.DrawLine(selectedTabPen, selectedTabRect.Left + 2, selectedTabRect.Bottom, selectedRight - 2, selectedTabRect.Bottom)
                e.Graphics.DrawLine(selectedTabPen, selectedTabRect.Left + 2, selectedTabRect.Bottom + 1, selectedRight - 2, selectedTabRect.Bottom + 1)
            Case Else
                Dim selectedTabPen As New Pen(SelectedTab.BackColor)
                Dim selectedTabRect As Rectangle = GetTabRect(SelectedIndex)
                Dim selectedRight As Integer = selectedTabRect.Right
                'Draw two lines to clear the border on the left and bottom
                e.Graphics.DrawLine(selectedTabPen, selectedTabRect.Left + 1, selectedTabRect.Bottom, selectedTabRect.Right - 1, selectedTabRect.Bottom)
                e.Graphics.DrawLine(selectedTabPen, selectedTabRect.Left + 1, selectedTabRect.Bottom + 1, selectedTabRect.Right - 1, selectedTabRect.Bottom + 1)
        End Select
    End Sub

    ''' <summary>
    ''' In the designer it fills the gradient; at run time it paints the same parent-derived
    ''' background as OnPaint.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal pevent As PaintEventArgs)
        If DesignMode Then
            Dim backBrush As New LinearGradientBrush(Bounds, iBackColorGradient1, iBackColorGradient2, LinearGradientMode.Vertical)
            pevent.Graphics.FillRectangle(backBrush, Bounds)
            backBrush.Dispose()
        Else
            Me.PaintTransparentBackground(pevent.Graphics, ClientRectangle)
        End If
    End Sub

    ''' <summary>
    ''' Produces transparency by having the parent paint itself into this control's Graphics; with
    ''' no parent it falls back to the vertical gradient. Otherwise the clip rectangle moves into
    ''' parent coordinates and the origin shifts back by Location. For a control at (10,30), the
    ''' parent's point (10,30) then lands at client (0,0). The saved GraphicsState is restored in
    ''' Finally so the translation and smoothing mode don't carry into the tab painting that
    ''' follows.
    ''' </summary>
    Protected Sub PaintTransparentBackground(ByVal g As Graphics, ByVal clipRect As Rectangle)
        If Parent Is Nothing Then
            Dim backBrush As New LinearGradientBrush(Bounds, iBackColorGradient1, iBackColorGradient2, LinearGradientMode.Vertical)
            g.FillRectangle(backBrush, Bounds)
            backBrush.Dispose()
            Return
        End If
        clipRect.Offset(Location)
        Dim e As New PaintEventArgs(g, clipRect)
        Dim state As GraphicsState = g.Save()
        g.SmoothingMode = SmoothingMode.HighSpeed
        Try
            g.TranslateTransform(-Location.X, -Location.Y)
            Me.InvokePaintBackground(Parent, e)
            Me.InvokePaint(Parent, e)
        Finally
            g.Restore(state)
            clipRect.Offset(-Location.X, -Location.Y)
        End Try
    End Sub

    ''' <summary>
    ''' Widens ItemSize to the widest measured tab text plus 25 pixels, keeping the height. It
    ''' starts from the current width, so the width never shrinks: with texts measuring 40 and 62
    ''' and a current width of 0, the result is 87.
    ''' </summary>
    Private Sub SetupTabSize()
        Dim maxWidth As Integer = ItemSize.Width
        Dim grfx As Graphics = Me.CreateGraphics()
        For Each page As TabPage In TabPages
            Dim textSize As Size = grfx.MeasureString(page.Text, Me.Font).ToSize()
            If textSize.Width > maxWidth Then
                maxWidth = textSize.Width
            End If
        Next
        ItemSize = New Size(maxWidth + 25, ItemSize.Height)
    End Sub

    ''' <summary>
    ''' Fill comes before the border so the outline stays on top, and the text is drawn before the
    ''' icon.
    ''' </summary>
    Private Sub PaintTab(ByVal e As PaintEventArgs, ByVal index As Integer)
        Dim path As GraphicsPath = GetPath(index)
        PaintTabBackground(e.Graphics, index, path)
        PaintTabBorder(e.Graphics, index, path)
        PaintTabText(e.Graphics, index)
        PaintTabImage(e.Graphics, index)
    End Sub

    Private Sub PaintTabBackground(ByVal graph As Graphics, ByVal index As Integer, ByVal path As GraphicsPath)
        Try
            Dim tabRect As Rectangle = GetTabRect(index)
            ' Tabs one pixel or less in either dimension are skipped, which also avoids building a
            ' LinearGradientBrush on an empty rectangle. Any exception is discarded so the loop in
            ' OnPaint goes on to the next tab.
            If (tabRect.Height <= 1) OrElse (tabRect.Width <= 1) Then
                Return
            End If
            Dim brush As Brush = Nothing
            If index = Me.SelectedIndex Then
                brush = New LinearGradientBrush(tabRect, iTabActiveBackColorGradient1, iTabActiveBackColorGradient2, LinearGradientMode.Vertical)
            Else
                brush = New LinearGradientBrush(tabRect, iTabBackColorGradient1, iTabBackColorGradient2, LinearGradientMode.Vertical)
            End If

            graph.FillPath(brush, path)
            brush.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PaintTabBorder(ByVal graph As Graphics, ByVal index As Integer, ByVal path As GraphicsPath)
        Try
            Dim pen As New Pen(iTabBorderColor)
            ' The selected tab swaps in the active border color.
            If index = SelectedIndex Then
                pen = New Pen(iTabActiveBorderColor)
            End If

            graph.DrawPath(pen, path)
            pen.Dispose()
        Catch
        End Try
    End Sub

    Private Sub PaintTabImage(ByVal graph As Graphics, ByVal index As Integer)
        Dim image As Image = Nothing
        ' An ImageIndex of 0 or more wins over ImageKey, and a key that is blank after trimming
        ' counts as none. The icon is always drawn at 16 by 16, 3 pixels from the tab's left and 2
        ' from its top.
        If TabPages(index).ImageIndex > -1 AndAlso ImageList IsNot Nothing Then
            image = ImageList.Images(TabPages(index).ImageIndex)
        ElseIf ImageList IsNot Nothing AndAlso TabPages(index).ImageKey.Trim().Length > 0 Then
            image = ImageList.Images(TabPages(index).ImageKey)
        End If
        If image IsNot Nothing Then
            Dim tabRect As Rectangle = GetTabRect(index)
            graph.DrawImage(image, tabRect.X + 3, tabRect.Y + 2, 16, 16)
        End If
    End Sub

    Private Sub PaintTabText(ByVal graph As Graphics, ByVal index As Integer)
        Try
            Dim image As Image = Nothing
            ' Repeats the lookup in PaintTabImage so the text box can leave room for the icon.
            If TabPages(index).ImageIndex > -1 AndAlso ImageList IsNot Nothing Then
                image = ImageList.Images(TabPages(index).ImageIndex)
            ElseIf ImageList IsNot Nothing AndAlso TabPages(index).ImageKey.Trim().Length > 0 Then
                image = ImageList.Images(TabPages(index).ImageKey)
            End If
            Dim tabRect As Rectangle = GetTabRect(index)

            Dim rectTextArea As Rectangle
            ' With an icon, the text starts at Left+19, past the 16-pixel icon at Left+3, and is
            ' left-aligned; without one it starts at Left+5 and is centered. For a 100 by 20 tab
            ' with an icon the box is 73 wide and 18 high, or 72 by 17 for tab 0, whose outline is
            ' inset.
            If image IsNot Nothing Then
                rectTextArea = New Rectangle(tabRect.Left + 19, tabRect.Top + 2, tabRect.Width - tabRect.Height - 7, tabRect.Height - 2)
                If index = 0 Then
                    rectTextArea = New Rectangle(tabRect.Left + 19, tabRect.Top + 2, tabRect.Width - tabRect.Height - 8, _
                     tabRect.Height - 3)
                End If
            Else
                rectTextArea = New Rectangle(tabRect.Left + 5, tabRect.Top + 2, tabRect.Width - 7, tabRect.Height - 2)
                If index = 0 Then
                    rectTextArea = New Rectangle(tabRect.Left + 5, tabRect.Top + 2, tabRect.Width - 12, tabRect.Height - 3)
                End If
            End If

            Dim s As String = TabPages(index).Text
            Dim drawFormat As New StringFormat()
            If image IsNot Nothing Then
                drawFormat.Alignment = StringAlignment.Near
            Else
                drawFormat.Alignment = StringAlignment.Center
            End If

            drawFormat.LineAlignment = StringAlignment.Center
            ' Text that doesn't fit the box ends in an ellipsis.
            drawFormat.Trimming = StringTrimming.EllipsisCharacter
            drawFormat.FormatFlags = StringFormatFlags.FitBlackBox
            Dim br As Brush = Nothing
            If Not TabPages(index).Enabled Then
                br = New SolidBrush(iTabDisabledForeColor)
            Else
                br = New SolidBrush(iTabEnabledForeColor)
            End If

            graph.DrawString(s, Me.Font, br, rectTextArea, drawFormat)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Cancels moving to a disabled page, with two exceptions for page 0. If it is the only page,
    ''' the form hosted as its first control is closed and the page is removed. If other pages
    ''' exist, the cancel is undone so the selection goes through, and OnSelected then moves it to
    ''' page 1.
    ''' </summary>
    Protected Overrides Sub OnSelecting(ByVal e As TabControlCancelEventArgs)
        If e.Action = TabControlAction.Selecting AndAlso e.TabPage IsNot Nothing AndAlso Not e.TabPage.Enabled Then
            e.Cancel = True
            If e.TabPageIndex = 0 AndAlso TabPages.Count = 1 Then
                If TabPages(0).Controls.Count > 0 Then
                    Dim hostedForm As Form = TryCast(TabPages(0).Controls(0), Form)
                    If hostedForm IsNot Nothing Then
                        hostedForm.Close()
                    End If
                End If

                TabPages.RemoveAt(0)
            ElseIf e.TabPageIndex = 0 AndAlso TabPages.Count > 1 Then
                e.Cancel = False
            End If
        End If
        MyBase.OnSelecting(e)
    End Sub

    ''' <summary>
    ''' When a disabled page still ends up selected, selection moves to the next page, or to the
    ''' previous one if it was the last. Setting SelectedIndex raises OnSelecting again, which
    ''' cancels the move for a disabled neighbor other than page 0. With three pages and the last
    ''' one disabled, selecting index 2 lands on 1. Invalidate then repaints so the active tab
    ''' colors follow the new selection.
    ''' </summary>
    Protected Overrides Sub OnSelected(ByVal e As TabControlEventArgs)
        If e.Action = TabControlAction.Selected AndAlso e.TabPage IsNot Nothing AndAlso Not e.TabPage.Enabled Then
            If TabPages.Count > e.TabPageIndex + 1 Then
                SelectedIndex = e.TabPageIndex + 1
            ElseIf e.TabPageIndex > 0 Then
                SelectedIndex = e.TabPageIndex - 1
            End If
        End If
        MyBase.OnSelected(e)
        Invalidate()
    End Sub

    ''' <summary>
    ''' Once the control exists, runs the font setup so the native font and the font-based ItemSize
    ''' apply from the start.
    ''' </summary>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        OnFontChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Hands the font to the native window as an HFONT, with lParam -1 asking for a redraw, then
    ''' sends WM_FONTCHANGE and refreshes styles. It finally sets the tab height to Font.Height plus
    ''' TabHeightIncrementor, with width 0. Reading Handle creates the window if it doesn't exist
    ''' yet.
    ''' </summary>
    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        MyBase.OnFontChanged(e)

        Dim hFont As IntPtr = Font.ToHfont()
        SendMessage(Handle, WM_SETFONT, hFont, CType(-1, IntPtr))
        SendMessage(Handle, WM_FONTCHANGE, IntPtr.Zero, IntPtr.Zero)
        UpdateStyles()
        ItemSize = New Size(0, Font.Height + iTabHeightIncrementor)
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
    End Sub
End Class

''' <summary>
''' Bit flags meant to be combined with Or; All is 15, the sum of the four corner values.
''' </summary>
<Flags()>
Public Enum Corners
    None = 0
    TopLeft = 1
    TopRight = 2
    BottomLeft = 4
    BottomRight = 8
    All = 15
End Enum

''' <summary>
''' Values start at 1, so a zero value matches no named state.
''' </summary>
Public Enum CustomButtonState
    Normal = 1
    Hot = 2
    Pressed = 3
    Disabled = 4
    Focused = 5
End Enum
