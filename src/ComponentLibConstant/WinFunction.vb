Imports System.Data.SqlClient
Imports System.Reflection

Namespace Global.ComponentLibConstant

''' <summary>
''' Helpers shared by the data classes and the tablet forms.
''' </summary>
Public Class WinFunction

    ''' <summary>
    ''' Copies the reader's current row into the public fields of objData that have the same name as
    ''' a column (case is ignored), converting the value to the field's type. DBNull and columns
    ''' without a field leave the field's default; a reader with no current row leaves all defaults.
    ''' </summary>
    Public Sub p_SetDataFromSqlReader(ByVal objData As Object, ByVal rdr As SqlDataReader)
        Dim objType As Type = objData.GetType()
        For intCol As Integer = 0 To rdr.FieldCount - 1
            Dim objValue As Object
            Try
                objValue = rdr.GetValue(intCol)
            Catch ex As InvalidOperationException
                Return
            End Try
            If objValue Is DBNull.Value Then Continue For

            Dim objField As FieldInfo = objType.GetField(rdr.GetName(intCol), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If objField Is Nothing Then Continue For
            objField.SetValue(objData, CTypeDynamic(objValue, objField.FieldType))
        Next
    End Sub

    Private Shared m_prcKeyboard As Process

    ''' <summary>
    ''' 0 shows the on-screen keyboard, 1 hides it: starts or stops the program named by the
    ''' appSettings key "OnScreenKeyboard". Without that setting there is no keyboard and nothing
    ''' happens.
    ''' </summary>
    Public Shared Sub StartKeyboard(ByVal intMode As Integer)
        Try
            If intMode = 0 Then
                Dim strProgram As String = System.Configuration.ConfigurationManager.AppSettings("OnScreenKeyboard")
                If String.IsNullOrEmpty(strProgram) Then Exit Sub
                If m_prcKeyboard IsNot Nothing AndAlso Not m_prcKeyboard.HasExited Then Exit Sub
                m_prcKeyboard = Process.Start(strProgram)
            ElseIf m_prcKeyboard IsNot Nothing Then
                If Not m_prcKeyboard.HasExited Then m_prcKeyboard.Kill()
                m_prcKeyboard.Dispose()
                m_prcKeyboard = Nothing
            End If
        Catch ex As Exception
            ' The keyboard is a convenience: a missing or failing program leaves typing as it is.
            Trace.WriteLine("StartKeyboard: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a file with the program that opens its type, as Process.Start(strFile) does on Windows.
    ''' Mono on Linux fails there ("Access denied") before it hands a document to xdg-open, so on
    ''' Unix xdg-open itself is started with the file, its "\" turned to "/".
    ''' </summary>
    Public Shared Function OpenFile(ByVal strFile As String) As Process
        If Environment.OSVersion.Platform <> PlatformID.Unix Then Return Process.Start(strFile)
        Return Process.Start("xdg-open", """" & strFile.Replace("\", "/") & """")
    End Function

    ''' <summary>
    ''' The employee's name as a heading shows it: "First Middle Last", empty parts left out.
    ''' </summary>
    Public Shared Function GenerateName(ByVal strFirstName As String, ByVal strLastName As String, ByVal strMiddleName As String) As String
        Dim lstParts As New List(Of String)
        For Each strPart As String In New String() {strFirstName, strMiddleName, strLastName}
            If strPart IsNot Nothing AndAlso strPart.Trim <> String.Empty Then lstParts.Add(strPart.Trim)
        Next
        Return String.Join(" ", lstParts)
    End Function

End Class

End Namespace
