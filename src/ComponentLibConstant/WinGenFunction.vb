Imports System.Reflection

''' <summary>
''' Switches a screen's input controls between browse mode (disabled) and edit mode (enabled).
''' </summary>
Public Class WinGenFunction

    ''' <summary>
    ''' Enables or disables objContainer's input controls, searching inside panels, group boxes and
    ''' tab pages; labels, pictures and grids are left as they are. An input control passed
    ''' directly (a button) is itself switched.
    ''' </summary>
    Public Sub procEnableOrDisableControl(ByVal objContainer As Control, ByVal bolEnable As Boolean)
        If objContainer Is Nothing Then Exit Sub

        If TypeOf objContainer Is TextBoxBase OrElse TypeOf objContainer Is ButtonBase OrElse _
           TypeOf objContainer Is ListControl OrElse TypeOf objContainer Is DateTimePicker OrElse _
           TypeOf objContainer Is UpDownBase OrElse TypeOf objContainer Is MonthCalendar OrElse _
           TypeOf objContainer Is TrackBar Then
            objContainer.Enabled = bolEnable

        ElseIf TypeOf objContainer Is DataGrid OrElse TypeOf objContainer Is DataGridView Then
            ' Lists stay usable in both modes.

        ElseIf objContainer.Controls.Count > 0 Then
            For Each objChild As Control In objContainer.Controls
                procEnableOrDisableControl(objChild, bolEnable)
            Next

        ElseIf p_IsSelectable(objContainer) Then
            ' Other editors (those of outside control libraries) are told apart from labels by
            ' taking the focus.
            objContainer.Enabled = bolEnable
        End If
    End Sub

    Private Shared Function p_IsSelectable(ByVal objControl As Control) As Boolean
        Dim objGetStyle As MethodInfo = GetType(Control).GetMethod("GetStyle", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return CBool(objGetStyle.Invoke(objControl, New Object() {ControlStyles.Selectable}))
    End Function

End Class
