' Wraps a taskbar pop-up, shown either in its own message loop or without blocking, and re-raises
' its title, content and close clicks and its closing as parameterless events. Each click handler
' raises its event before closing the window, so subscribers run while the pop-up is still open.
Imports CashflowManager.Toast
Partial Public Class Notifier

    Delegate Sub TitleClickEventHandler()
    Public Event TitleClick As TitleClickEventHandler

    Delegate Sub ContentClickEventHandler()
    Public Event ContentClick As ContentClickEventHandler

    Delegate Sub CloseClickEventHandler()
    Public Event CloseClick As CloseClickEventHandler

    Delegate Sub ClosedEventHandler()
    Public Event Closed As ClosedEventHandler

    WithEvents mNotifier As New TaskbarNotifier
    ''' <summary>
    ''' Read only by the Closed handler; nothing sets it back to True once a click clears it.
    ''' </summary>
    Dim CanClose As Boolean = True

    ''' <summary>
    ''' Blocks the calling thread until the pop-up closes, since Application.Run pumps its messages;
    ''' ShowNotifier returns at once instead.
    ''' </summary>
    Sub ShowNotifierOnThread(ByVal Title As String, ByVal Message As String)
        BuildTaskBar()
        With mNotifier
            .Show(Title, Message, 500, 6000, 500)
        End With
        System.Windows.Forms.Application.Run(mNotifier)
    End Sub


    Sub ShowNotifier(ByVal Title As String, ByVal Message As String)
        BuildTaskBar()
        With mNotifier
            .Show(Title, Message, 500, 6000, 500)
        End With
    End Sub

    Sub CloseNotifier()
        mNotifier.Close()
    End Sub

    Private Sub mNotifier_CloseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mNotifier.CloseClick
        RaiseEvent CloseClick()
        mNotifier.Close()
    End Sub

    Private Sub mNotifier_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mNotifier.Closed
        RaiseEvent Closed()
        If CanClose Then
            mNotifier.Close()
        End If
    End Sub

    Private Sub mNotifier_ContentClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mNotifier.ContentClick
        ' Cleared before Close so that the Closed handler skips its own Close call.
        CanClose = False
        RaiseEvent ContentClick()
        mNotifier.Close()
    End Sub

    Private Sub mNotifier_TitleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mNotifier.TitleClick
        CanClose = False
        RaiseEvent TitleClick()
        mNotifier.Close()
    End Sub

End Class
