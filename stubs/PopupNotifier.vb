' Stand-in for GarreZo.Controls.NotificationWindow, the maker's WinForms popup control, which cannot be had here.
' It holds only the members that frmMain's designer and code use.

Namespace GarreZo.Controls.NotificationWindow
    ''' <summary>Shows a borderless topmost window at the bottom right of the screen for Delay milliseconds.</summary>
    Public Class PopupNotifier
        Inherits Component

        Public Property BodyColor As Color = Color.White
        Public Property TitleColor As Color = Color.Black
        Public Property TitleFont As Font = SystemFonts.CaptionFont
        Public Property ContentFont As Font = SystemFonts.MessageBoxFont
        Public Property TitleText As String
        Public Property ContentText As String
        Public Property Delay As Integer = 3000
        Public Property EnableSound As Boolean = True
        ''' <summary>How much darker than BodyColor the header's gradient ends.</summary>
        Public Property GradientPower As Integer = 50
        Public Property HeaderHeight As Integer = 9
        Public Property Image As Image
        Public Property OptionsMenu As ContextMenuStrip
        Public Property Size As Size = New Size(400, 100)
        Public Property ShowGrip As Boolean = True
        Public Property ShowCloseButton As Boolean = True

        ''' <summary>Raised when the content is clicked.</summary>
        Public Event Click As EventHandler
        ''' <summary>Raised when the window appears.</summary>
        Public Event OnPopup As EventHandler

        Public Sub Popup()
            Dim window As New PopupWindow(Me)
            window.Show()
        End Sub

        Private Class PopupWindow
            Inherits Form

            Private ReadOnly notifier As PopupNotifier
            Private WithEvents closeTimer As New Timer()
            Private dragStart As Point
            Private dragging As Boolean

            Public Sub New(notifier As PopupNotifier)
                Me.notifier = notifier
                FormBorderStyle = FormBorderStyle.None
                ShowInTaskbar = False
                TopMost = True
                StartPosition = FormStartPosition.Manual
                DoubleBuffered = True
                BackColor = notifier.BodyColor
                ContextMenuStrip = notifier.OptionsMenu
                Size = notifier.Size
                Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
                Location = New Point(area.Right - Width - 10, area.Bottom - Height - 10)
                closeTimer.Interval = Math.Max(1, notifier.Delay)
            End Sub

            Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
                Get
                    Return True
                End Get
            End Property

            Private ReadOnly Property CloseButton As Rectangle
                Get
                    Return New Rectangle(Width - 20, notifier.HeaderHeight + 4, 16, 16)
                End Get
            End Property

            Protected Overrides Sub OnShown(e As EventArgs)
                MyBase.OnShown(e)
                closeTimer.Start()
                If notifier.EnableSound Then SystemSounds.Asterisk.Play()
                notifier.RaisePopup()
            End Sub

            Private Sub closeTimer_Tick(sender As Object, e As EventArgs) Handles closeTimer.Tick
                closeTimer.Stop()
                Close()
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                Dim g As Graphics = e.Graphics
                Dim header As New Rectangle(0, 0, Width, Math.Max(1, notifier.HeaderHeight))
                Dim shade As Integer = Math.Min(255, notifier.GradientPower \ 5)
                Dim dark As Color = Color.FromArgb(Math.Max(0, notifier.BodyColor.R - shade), Math.Max(0, notifier.BodyColor.G - shade), Math.Max(0, notifier.BodyColor.B - shade))
                Using brush As New LinearGradientBrush(header, notifier.BodyColor, dark, LinearGradientMode.Vertical)
                    g.FillRectangle(brush, header)
                End Using
                If notifier.ShowGrip Then
                    For i As Integer = -2 To 2
                        g.FillRectangle(Brushes.Gray, Width \ 2 + i * 4, header.Height \ 2 - 1, 2, 2)
                    Next
                End If
                g.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
                If notifier.ShowCloseButton Then
                    Using pen As New Pen(notifier.TitleColor, 2)
                        g.DrawLine(pen, CloseButton.Left + 4, CloseButton.Top + 4, CloseButton.Right - 4, CloseButton.Bottom - 4)
                        g.DrawLine(pen, CloseButton.Left + 4, CloseButton.Bottom - 4, CloseButton.Right - 4, CloseButton.Top + 4)
                    End Using
                End If
                Dim left As Integer = 10
                If notifier.Image IsNot Nothing Then
                    g.DrawImage(notifier.Image, left, header.Bottom + 10)
                    left += notifier.Image.Width + 10
                End If
                Dim titleHeight As Integer = CInt(notifier.TitleFont.GetHeight(g)) + 4
                TextRenderer.DrawText(g, notifier.TitleText, notifier.TitleFont, New Rectangle(left, header.Bottom + 6, Width - left - 26, titleHeight), notifier.TitleColor, TextFormatFlags.EndEllipsis)
                TextRenderer.DrawText(g, notifier.ContentText, notifier.ContentFont, New Rectangle(left, header.Bottom + 6 + titleHeight, Width - left - 10, Height - header.Bottom - titleHeight - 12), SystemColors.ControlText, TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
            End Sub

            Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
                MyBase.OnMouseDown(e)
                If e.Button <> MouseButtons.Left Then Return
                If notifier.ShowCloseButton AndAlso CloseButton.Contains(e.Location) Then
                    Close()
                ElseIf e.Y < notifier.HeaderHeight Then
                    dragging = notifier.ShowGrip
                    dragStart = e.Location
                Else
                    notifier.OnContentClick()
                End If
            End Sub

            Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
                MyBase.OnMouseMove(e)
                ' The grip moves the window.
                If dragging Then
                    Location = New Point(Left + e.X - dragStart.X, Top + e.Y - dragStart.Y)
                End If
            End Sub

            Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
                MyBase.OnMouseUp(e)
                dragging = False
            End Sub

            Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
                closeTimer.Dispose()
                MyBase.OnFormClosed(e)
            End Sub
        End Class

        Private Sub OnContentClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Private Sub RaisePopup()
            RaiseEvent OnPopup(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
