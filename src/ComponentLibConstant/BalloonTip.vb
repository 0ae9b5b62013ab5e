''' <summary>
''' A short notice shown as a balloon from the program's icon in the notification area.
''' </summary>
Public Class BalloonTip

    Private m_objNotifyIcon As NotifyIcon

    ''' <summary>
    ''' intIcon: 0 none, 1 information, 2 warning, 3 error (ToolTipIcon's values). Each notice gets
    ''' an icon of its own: a tray icon shows its balloon only once under Mono.
    ''' </summary>
    Public Sub ShowNotifyBalloonTip(ByVal strText As String, ByVal strTitle As String, ByVal intIcon As Integer, ByVal intTimeout As Integer)
        If m_objNotifyIcon IsNot Nothing Then m_objNotifyIcon.Dispose()
        m_objNotifyIcon = New NotifyIcon
        Try
            m_objNotifyIcon.Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath)
        Catch ex As Exception
            m_objNotifyIcon.Icon = SystemIcons.Application
        End Try
        m_objNotifyIcon.Text = strTitle
        m_objNotifyIcon.Visible = True
        m_objNotifyIcon.ShowBalloonTip(intTimeout, strTitle, strText, CType(intIcon, ToolTipIcon))
    End Sub

End Class
