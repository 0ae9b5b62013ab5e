''' <summary>
''' Helpers the tablet screens call without a class name.
''' </summary>
Public Module ModuleFunction

    ''' <summary>
    ''' 0 shows, 1 hides the on-screen keyboard (see WinFunction.StartKeyboard).
    ''' </summary>
    Public Sub StartKeyboard(ByVal intMode As Integer)
        ComponentLibConstant.WinFunction.StartKeyboard(intMode)
    End Sub

    ''' <summary>
    ''' Shows strText under strCaption as an alert over frmOwner.
    ''' </summary>
    Public Sub SetAlertControl(ByVal frmOwner As Form, ByVal objAlert As DevExpress.XtraBars.Alerter.AlertControl, ByVal strCaption As String, ByVal strText As String)
        objAlert.Show(frmOwner, strCaption, strText)
    End Sub

End Module
