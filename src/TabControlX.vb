Imports System.Runtime.InteropServices
Imports System.Drawing

''' <summary>
''' Represents a custom tab control that has a close button in each tab.
''' </summary>
Partial Public Class TabControlX
    Inherits TabControl

    ' API constants
    Private Const WM_NULL As Integer = &H0
    Private Const WM_SETFONT As Integer = &H30
    Private Const WM_FONTCHANGE As Integer = &H1D
    ''' <summary>
    ''' &amp;H201 is the left-button-down message; other buttons never close a tab.
    ''' </summary>
    Private Const WM_LBUTTONDOWN As Integer = &H201
    Private Const TCM_FIRST As Integer = &H1300
    ''' <summary>
    ''' TCM_HITTEST returns the index of the tab under a point, or -1 when there is none.
    ''' </summary>
    Private Const TCM_HITTEST As Integer = TCM_FIRST + 13
    ''' <summary>
    ''' Intercepted in WndProc to widen tabs for the close button.
    ''' </summary>
    Private Const TCM_SETPADDING As Integer = TCM_FIRST + 43

    ' Identifies the tab where the mouse is currently hovering.
    Private _hotTabIndex As Integer = -1

    ''' <summary>
    ''' Sends a message to the control (behaves like the <see cref="NativeWindow.DefWndProc" /> method).
    ''' </summary>
    <DllImport("user32.dll")> _
    Private Shared Function SendMessage(hWnd As IntPtr, msg As Integer, wParam As IntPtr, _
                                        lParam As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Sends a message to the control (behaves like the <see cref="NativeWindow.DefWndProc" /> method).
    ''' </summary>
    <DllImport("user32.dll")> _
    Private Shared Function SendMessage(hwnd As IntPtr, msg As Integer, wParam As IntPtr, _
                                        ByRef lParam As TCHITTESTINFO) As Integer
    End Function

    ''' <summary>
    ''' Initializes a new instance of the <see cref="TabControlX" /> class.
    ''' </summary>
    Public Sub New()
        ' Set double-buffering
        SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or _
                 ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' Gets the height of the close buttons, which equals the font height.
    ''' </summary>
    Private ReadOnly Property CloseButtonHeight As Integer
        Get
            ' The close button is a square of the font height; DrawTabContent reserves the same
            ' width for it.
            Return Me.FontHeight
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets the index of the tab where the mouse is hovering.
    ''' </summary>
    Private Property HotTabIndex As Integer
        Get
            Return Me._hotTabIndex
        End Get
        Set
            ' Repaints only when the hot tab changes, not on every mouse move within one tab.
            If Me._hotTabIndex <> Value Then
                Me._hotTabIndex = Value
                Invalidate()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Raises the <see cref="Control.CreateControl" /> method.
    ''' </summary>
    ''' <remarks>
    ''' Invokes the logic needed for setting the initial font.
    ''' </remarks>
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' Resends the font once the native handle exists, so the initial font reaches the control.
        OnFontChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Raises the <see cref="Control.FontChanged" /> event.
    ''' </summary>
    ''' <param name="e">
    ''' The <see cref="EventArgs" /> instance that contains 
    ''' the event data.
    ''' </param>
    ''' <remarks>
    ''' Sends the new font to the native control and reapplies its styles.
    ''' </remarks>
    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        ' Update this control
        SendMessage(Handle, WM_SETFONT, Font.ToHfont(), New IntPtr(-1))
        SendMessage(Handle, WM_FONTCHANGE, IntPtr.Zero, IntPtr.Zero)
        UpdateStyles()
    End Sub

    ''' <summary>
    ''' Raises the <see cref="Control.MouseMove" /> event.
    ''' </summary>
    ''' <param name="e">
    ''' The <see cref="MouseEventArgs" /> instance that contains 
    ''' the event data.
    ''' </param>
    ''' <remarks>
    ''' Invokes the logic needed for displaying a close button when the 
    ''' cursor is located over the client area of a tab.
    ''' </remarks>
    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        ' The tab under the cursor, from the tab rectangles (Mono only stubs TCM_HITTEST); -1 hides
        ' the hover close button.
        Dim Indice As Integer = -1
        For i As Integer = 0 To TabCount - 1
            If GetTabRect(i).Contains(e.Location) Then Indice = i
        Next
        HotTabIndex = Indice
    End Sub

    ''' <summary>
    ''' Raises the <see cref="Control.MouseLeave" /> event.
    ''' </summary>
    ''' <param name="e">
    ''' The <see cref="EventArgs" /> instance that contains 
    ''' the event data.
    ''' </param>
    ''' <remarks>
    ''' Invokes the logic needed for hiding a close button when the 
    ''' cursor has left the client area of a tab.
    ''' </remarks>
    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        HotTabIndex = -1
    End Sub

    ''' <summary>
    ''' Paints the control's background.
    ''' </summary>
    ''' <param name="pevent">
    ''' The <see cref="PaintEventArgs" /> instance that contains 
    ''' the event data.
    ''' </param>
    ''' <remarks>
    ''' Invokes the logic needed for painting the control's background 
    ''' and drawing the tabs.
    ''' </remarks>
    Protected Overrides Sub OnPaintBackground(pevent As PaintEventArgs)
        MyBase.OnPaintBackground(pevent)
        ' Backgrounds are painted before OnPaint draws the tab contents over them.
        For index As Integer = 0 To TabCount - 1
            DrawTabBackground(pevent.Graphics, index)
        Next
    End Sub

    ''' <summary>
    ''' Raises the <see cref="Control.Paint" /> event.
    ''' </summary>
    ''' <param name="e">
    ''' The <see cref="PaintEventArgs" /> instance that contains 
    ''' the event data.
    ''' </param>
    ''' <remarks>
    ''' Draws the tabs after calling the base class method.
    ''' </remarks>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' Display close buttons
        For i As Integer = 0 To TabCount - 1

            DrawTabContent(e.Graphics, i)
            With frmPrincipal
                Dim t
                ' Each paint also syncs the BASIC/assembly toolbar buttons and the tab's options
                ' (AtualizaParmsProjeto sets AbaAtiva) with the active editor tab.
                If .tabGeral.SelectedIndex = 0 Then
                    If frmPrincipal.tabCodigo.SelectedIndex > -1 Then
                        EncontraCaixaTxtAtual(t)
                        If AbaAtiva <> frmPrincipal.tabCodigo.SelectedIndex Then AtualizaParmsProjeto(2)
                        ' An editor tag beginning with "1" checks the assembly button; any other
                        ' tag checks the BASIC button.
                        If Strings.Left(t.Tag, 1) = "1" Then .btnCodigoBas.Checked = False : .btnCodigoAsm.Checked = True Else .btnCodigoBas.Checked = True : .btnCodigoAsm.Checked = False
                    End If
                End If
            End With
        Next


    End Sub

    ''' <summary>
    ''' Overrides the window procedure.
    ''' </summary>
    ''' <param name="m">
    ''' The Windows <see cref="Message" /> to process.
    ''' </param>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Adds half the close-button height to the horizontal padding: Padding.X 6 with a font
        ' height of 16 gives 14.
        If m.Msg = TCM_SETPADDING Then m.LParam = MAKELPARAM(Me.Padding.X + (CloseButtonHeight \ 2), Me.Padding.Y)
        If m.Msg = WM_LBUTTONDOWN AndAlso Not DesignMode Then
            ' Uses the cursor position converted from screen coordinates rather than the message's
            ' lParam.
            Dim pt As Point = PointToClient(Cursor.Position)
            ' With HotTabIndex -1 the rectangle is empty, so Contains is False and the click
            ' passes through.
            Dim testRect As Rectangle = GetCloseButtonRect(HotTabIndex)
            Dim sai As Integer
            Dim resposta As Integer
            If testRect.Contains(pt) Then
                Dim t
                t = TabPages(HotTabIndex)
                If Not t Is Nothing Then
                    ' A '*' in the caption marks unsaved changes, so the user is asked before the
                    ' tab closes.
                    If InStr(t.Text, "*") > 0 And Trim(t.Text) <> "" Then
                        sai = HotTabIndex
                        Dim msg As String = "517"
                        MensagemBusca(msg)
                        Select Case MsgBox(msg, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, msg)
                            Case MsgBoxResult.Yes
                                If Trim(t.Tag) = "" Then resposta = 1 Else resposta = 0
                                SalvaCodigo(resposta, sai + 1)
                            Case MsgBoxResult.Cancel
                                resposta = -1
                        End Select
                        ' On Cancel the click becomes WM_NULL, so the tab stays open and is not
                        ' selected.
                        If resposta = -1 Then
                            m.Msg = WM_NULL
                            MyBase.WndProc(m)
                            Return
                        End If
                        ' Showing the dialog can raise MouseLeave or MouseMove, so the index is
                        ' restored before removal.
                        HotTabIndex = sai
                    End If
                End If
                ' The focus leaves the page first: Mono fails when a focused last page is removed.
                Focus()
                ' Removes the tab whose close button was clicked, which need not be the selected
                ' tab.
                TabPages.RemoveAt(HotTabIndex)
                ' The last tab is gone: no hover index past the end is kept for the next click.
                If HotTabIndex >= TabCount Then HotTabIndex = -1
                With frmPrincipal
                    If .tabCodigo.TabCount = 0 Then DesHabBotoes(10)

                    If TabPages.Count = 0 Then
                        ' Closing the last tab resets the window title; otherwise a '*' is added
                        ' if absent.
                        frmPrincipal.Text = "IntelliTool"
                    Else
                        If InStr(frmPrincipal.Text, "*") = 0 Then frmPrincipal.Text = frmPrincipal.Text & "*"
                    End If
                    .tabLogBasic.BackColor = Color.Transparent
                    .tabLogAS1600.BackColor = Color.Transparent
                    frmPrincipal.lblCapsLock.Visible = False
                End With
                ' Turning the click into WM_NULL stops the base control from also selecting a tab.
                m.Msg = WM_NULL
            End If
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Creates a new LPARAM type.
    ''' </summary>
    Private Function MAKELPARAM(lo As Integer, hi As Integer) As IntPtr
        Return New IntPtr((hi << 16) Or (lo And &HFFFF))
    End Function

    ''' <summary>
    ''' Draws the background of the specified tab.
    ''' </summary>
    ''' <param name="graphics">
    ''' The <see cref="Graphics" /> object used for drawing.
    ''' </param>
    ''' <param name="id">
    ''' The index of the tab.
    ''' </param>
    Private Sub DrawTabBackground(graphics As Graphics, id As Integer)
        ' The selected tab is filled; a hovered tab only gets an outline.
        If id = SelectedIndex Then
            ' Selected tab background
            graphics.FillRectangle(Brushes.LightGray, GetTabRect(id))
        ElseIf id = HotTabIndex Then
            ' Hot tab background
            Dim rect = GetTabRect(id)
            ' Shrinks by 1 so the outline's right and bottom edges stay inside the tab rectangle.
            rect.Width -= 1
            rect.Height -= 1
            graphics.DrawRectangle(Pens.DarkGray, rect)
        End If
    End Sub

    ''' <summary>
    ''' Draws the specified tab.
    ''' </summary>
    ''' <param name="graphics">
    ''' The <see cref="Graphics" /> object used for drawing.
    ''' </param>
    ''' <param name="id">
    ''' The index of the tab.
    ''' </param>
    Private Sub DrawTabContent(graphics As Graphics, id As Integer)
        ' The close button shows only on the selected tab and the tab under the mouse.
        Dim hasCloseButton = (id = SelectedIndex OrElse id = HotTabIndex)
        Dim image As Image = Nothing

        ' Determine whether the image alignment is vertical
        Dim verticalAlignment As Boolean = (Alignment >= TabAlignment.Left)

        ' Check whether an image is selected
        If ImageList IsNot Nothing Then

            With TabPages(id)
                If .ImageIndex > -1 AndAlso .ImageIndex < ImageList.Images.Count Then
                    image = ImageList.Images(.ImageIndex)
                End If

                ' When both are set, ImageKey takes precedence over ImageIndex.
                If .ImageKey.Length > 0 AndAlso ImageList.Images.ContainsKey(.ImageKey) Then
                    image = ImageList.Images(.ImageKey)
                End If
            End With

        End If

        Dim rect As Rectangle = GetTabRect(id)
        ' Vertical tabs are drawn with width and height swapped and rotated afterwards.
        Dim boundsRect = If(Not verticalAlignment, New Rectangle(Point.Empty, rect.Size), _
                            New Rectangle(0, 0, rect.Height, rect.Width))
        Dim textRect As Rectangle = boundsRect
        ' Reserves room on the right for the close button.
        textRect.Width -= FontHeight

        If image IsNot Nothing Then
            ' Padding for image
            textRect.Width -= image.Width
            textRect.X += image.Width
        End If

        ' Tab colors
        Dim tabForeColor = If(id = SelectedIndex, Color.Black, ForeColor)
        Dim tabBackColor = If(id = SelectedIndex, Color.LightGray, BackColor)

        ' Render the tab to an image
        Using bmp As New Bitmap(boundsRect.Width, boundsRect.Height)
            Using g As Graphics = Graphics.FromImage(bmp)

                ' Draw text
                TextRenderer.DrawText(g, TabPages(id).Text, Font, textRect, tabForeColor, tabBackColor)

                ' Draw close button
                If hasCloseButton Then
                    Dim r As New Rectangle(boundsRect.Right - CloseButtonHeight, 0, CloseButtonHeight, CloseButtonHeight)
                    ' Sits 2 pixels from the right edge and is centred vertically: height 20 with
                    ' a 16-pixel button gives a y offset of 2.
                    r.Offset(-2, ((boundsRect.Height - r.Height) \ 2))
                    DrawCloseButton(g, r)
                End If

                ' Draw image
                If image IsNot Nothing Then
                    Dim r As New Rectangle(Padding.X, 0, image.Width, image.Height)
                    r.Offset(0, ((boundsRect.Height - r.Height) \ 2))
                    g.DrawImage(image, r)
                End If
            End Using

            If verticalAlignment Then
                If Alignment = TabAlignment.Left Then
                    ' Left tabs are turned 270 degrees so the text reads bottom to top; Right tabs
                    ' are turned 90.
                    bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
                Else
                    bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
                End If
            End If

            graphics.DrawImage(bmp, rect)
        End Using
    End Sub

    ''' <summary>
    ''' Draws the close button.
    ''' </summary>
    ''' <param name="graphics">
    ''' The <see cref="Graphics" /> object used for drawing.
    ''' </param>
    ''' <param name="bounds">
    ''' A rectangle that represents the boundaries of the close button.
    ''' </param>
    Private Sub DrawCloseButton(graphics As Graphics, bounds As Rectangle)
        ' Use a red background
        graphics.FillRectangle(Brushes.Red, bounds)

        ' Draw a bold Arial X
        Using f As New Font("Arial", Font.Size, FontStyle.Bold)
            TextRenderer.DrawText(graphics, "X", f, bounds, Color.White, Color.Red, TextFormatFlags.HorizontalCenter Or _
                                  TextFormatFlags.SingleLine Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
        End Using
    End Sub

    ''' <summary>
    ''' Gets boundaries of the close button.
    ''' </summary>
    ''' <param name="id">
    ''' The index of the tab.
    ''' </param>
    ''' <returns>
    ''' A <see cref="Rectangle" /> that represents the boundaries of the close button.
    ''' </returns>
    Private Function GetCloseButtonRect(id As Integer) As Rectangle
        ' Nothing is an empty rectangle, so no point falls inside it.
        If id = -1 Then Return Nothing
        Dim rect As Rectangle = GetTabRect(id)
        Dim closeButtonRect = New Rectangle(rect.Left, rect.Top, CloseButtonHeight, CloseButtonHeight)

        Select Case Alignment
            ' On Left tabs the button is centred at the top; on Right tabs it is centred at the
            ' bottom.
            Case TabAlignment.Left : closeButtonRect.Offset(((rect.Width - closeButtonRect.Width) \ 2), 0)
            Case TabAlignment.Right : closeButtonRect.Offset(((rect.Width - closeButtonRect.Width) \ 2), rect.Height - closeButtonRect.Height)
            Case Else : closeButtonRect.Offset(rect.Width - closeButtonRect.Width, ((rect.Height - closeButtonRect.Height) \ 2))
        End Select

        Return closeButtonRect
    End Function

    ''' <summary>
    ''' Specify which item was hit.
    ''' </summary>
    <Flags> _
    Private Enum TCHITTESTFLAGS
        TCHT_NOWHERE = 1

        TCHT_ONITEMICON = 2

        TCHT_ONITEMLABEL = 4

        TCHT_ONITEM = TCHT_ONITEMICON Or TCHT_ONITEMLABEL
    End Enum

    ''' <summary>
    ''' Contains information about tab control hit tests.
    ''' </summary>
    Partial Private Structure TCHITTESTINFO
        ''' <summary>
        ''' Field order and types must match the native TCHITTESTINFO (a POINT, then the flags) for
        ''' SendMessage to fill it.
        ''' </summary>
        Public pt As Point
        Public flags As TCHITTESTFLAGS

        Public Sub New(x As Integer, y As Integer)
            pt = New Point(x, y)
        End Sub
    End Structure
End Class
