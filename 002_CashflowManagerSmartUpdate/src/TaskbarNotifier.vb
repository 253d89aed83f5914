Namespace Global.CashflowManager.Toast
    ''' <summary>
    ''' A borderless, top-most pop-up that rises at the bottom right of the screen, stays a while,
    ''' falls and closes itself. Clicks on its title, its content and its close box raise events.
    ''' </summary>
    Public Class TaskbarNotifier
        Inherits Form

        ''' <summary>Raised by a click on the title.</summary>
        Public Event TitleClick As EventHandler
        ''' <summary>Raised by a click on the content.</summary>
        Public Event ContentClick As EventHandler
        ''' <summary>Raised by a click on the close box.</summary>
        Public Event CloseClick As EventHandler

        ''' <summary>Where the title lies.</summary>
        Public Property TitleRectangle As Rectangle
        ''' <summary>Where the content lies.</summary>
        Public Property ContentRectangle As Rectangle
        ''' <summary>Where the close box lies.</summary>
        Public Property CloseBoxRectangle As Rectangle
        ''' <summary>The font of the title.</summary>
        Public Property TitleFont As Font
        ''' <summary>The font of the content.</summary>
        Public Property ContentFont As Font
        ''' <summary>The colour of the title and the close box.</summary>
        Public Property TitleColor As Color
        ''' <summary>The colour of the content.</summary>
        Public Property ContentColor As Color

        Private WithEvents mTimer As New Timer
        Private mContent As String
        Private mShown As DateTime
        Private mTimeToShow, mTimeToStay, mTimeToHide As Integer
        Private mArea As Rectangle

        ''' <summary>Creates the pop-up: borderless, top-most and not in the taskbar.</summary>
        Public Sub New()
            Me.FormBorderStyle = FormBorderStyle.None
            Me.TopMost = True
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.Manual
        End Sub

        ''' <summary>
        ''' Shows the pop-up: it rises over timeToShow ms, stays timeToStay ms, falls over timeToHide ms and closes.
        ''' </summary>
        Public Overloads Sub Show(ByVal title As String, ByVal content As String, ByVal timeToShow As Integer, ByVal timeToStay As Integer, ByVal timeToHide As Integer)
            Me.Text = title
            mContent = content
            mTimeToShow = timeToShow
            mTimeToStay = timeToStay
            mTimeToHide = timeToHide
            mArea = Screen.PrimaryScreen.WorkingArea
            Me.Location = New Point(mArea.Right - Me.Width, mArea.Bottom)
            mShown = DateTime.Now
            mTimer.Interval = 20
            mTimer.Start()
            MyBase.Show()
        End Sub

        Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
            Dim elapsed As Integer = CInt((DateTime.Now - mShown).TotalMilliseconds)
            If elapsed < mTimeToShow Then
                Me.Top = mArea.Bottom - Me.Height * elapsed \ mTimeToShow
            ElseIf elapsed < mTimeToShow + mTimeToStay Then
                Me.Top = mArea.Bottom - Me.Height
            ElseIf elapsed < mTimeToShow + mTimeToStay + mTimeToHide Then
                Me.Top = mArea.Bottom - Me.Height * (mTimeToShow + mTimeToStay + mTimeToHide - elapsed) \ mTimeToHide
            Else
                mTimer.Stop()
                Me.Close()
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Me.Text, TitleFont, TitleRectangle, TitleColor, TextFormatFlags.Left)
            TextRenderer.DrawText(e.Graphics, mContent, ContentFont, ContentRectangle, ContentColor, TextFormatFlags.WordBreak)
            Using pen As New Pen(TitleColor, 2)
                e.Graphics.DrawLine(pen, CloseBoxRectangle.Left + 3, CloseBoxRectangle.Top + 3, CloseBoxRectangle.Right - 3, CloseBoxRectangle.Bottom - 3)
                e.Graphics.DrawLine(pen, CloseBoxRectangle.Left + 3, CloseBoxRectangle.Bottom - 3, CloseBoxRectangle.Right - 3, CloseBoxRectangle.Top + 3)
            End Using
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If CloseBoxRectangle.Contains(e.Location) Then
                RaiseEvent CloseClick(Me, EventArgs.Empty)
            ElseIf TitleRectangle.Contains(e.Location) Then
                RaiseEvent TitleClick(Me, EventArgs.Empty)
            ElseIf ContentRectangle.Contains(e.Location) Then
                RaiseEvent ContentClick(Me, EventArgs.Empty)
            End If
        End Sub
    End Class
End Namespace
