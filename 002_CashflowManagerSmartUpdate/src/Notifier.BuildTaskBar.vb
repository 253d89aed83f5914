Partial Public Class Notifier
    ''' <summary>
    ''' Gives the pop-up its size, the colours of the proxy settings dialog, its fonts and where its title, content and close box lie.
    ''' </summary>
    Private Sub BuildTaskBar()
        With mNotifier
            .Size = New Size(300, 90)
            .BackColor = Color.FromArgb(209, 201, 192)
            .TitleColor = Color.FromArgb(93, 84, 67)
            .ContentColor = Color.Black
            .TitleFont = New Font(SystemFonts.DefaultFont, FontStyle.Bold)
            .ContentFont = SystemFonts.DefaultFont
            .TitleRectangle = New Rectangle(8, 6, 262, 20)
            .CloseBoxRectangle = New Rectangle(276, 6, 16, 16)
            .ContentRectangle = New Rectangle(8, 32, 284, 50)
        End With
    End Sub
End Class
