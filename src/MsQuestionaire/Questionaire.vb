Imports System.Data.SqlClient

Namespace MsQuestionaire
Public Class Questionaire
    ''' <summary>
    ''' The questions with each employee's answers, for the questionnaire reports; an empty ID gives
    ''' every employee.
    ''' </summary>
    Public Function GetDataTableForReport(ByVal strID As String) As DataTable
        ' Any error is caught and dropped, and the table is returned as filled so far, often
        ' empty.
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            ' Inner joins keep only answers whose question and employee both exist. The ON 1 = 1
            ' join repeats the company name on every row, so two company rows double each answer,
            ' and none gives a NULL ReportTitle. With SQL Server's usual null handling, a NULL
            ' name part makes EmployeeName NULL.
            Dim strSQL As String = "SELECT Q.ItemID, Q.EnglishText, Q.SpanishText, Q.DataType, Q.OrderNo, A.BadgeID, A.Answer, " & _
                                   " E.EmployeeNo, E.LastName + ', ' + E.FirstName + ' ' + E.MiddleName AS EmployeeName, " & _
                                   " E.EmployeeSignatureReport, C.CompanyName AS ReportTitle, Q.strGroup " & _
                                   " FROM QuestionaireAnswer A INNER JOIN QuestionaireQuestion Q ON A.ItemID = Q.ItemID " & _
                                   " INNER JOIN Employee E ON A.BadgeID = E.BadgeNo " & _
                                   " LEFT JOIN CompanyInformation C ON 1 = 1 " & _
                                   " WHERE @strID = '' OR E.ID = @strID " & _
                                   " ORDER BY E.ID, Q.OrderNo"
            cmd.CommandText = strSQL
            cmd.Connection = conn
            ' The same parameter serves both tests, so one value either selects all employees or
            ' matches E.ID.
            cmd.Parameters.AddWithValue("@strID", strID)

            Dim da As New SqlDataAdapter(cmd)
            da.Fill(result)

            conn.Close()
            End Using
        Catch
        End Try

        Return result
    End Function
    ''' <summary>
    ''' The answers to one question, each beside the value of the named Employee column.
    ''' </summary>
    Public Function GetAnswer(ByVal strItemID As String, ByVal strColumn As String) As DataTable
        ' Any error, including an unknown column name, is caught, and the table is returned as
        ' filled so far.
        Dim result As New DataTable

        Try
            Using conn As New SqlConnection(strConnection)
            conn.Open()

            Dim cmd As New SqlCommand
            ' The name is bracketed with each "]" doubled, so "a]b" becomes [a]]b] and stays one
            ' identifier. The LEFT JOIN keeps answers whose badge matches no employee, with
            ' strColumn NULL.
            Dim strSQL As String = "SELECT A.BadgeID, A.ItemID, A.Answer, E.[" & strColumn.Replace("]", "]]") & "] AS strColumn " & _
                                   " FROM QuestionaireAnswer A LEFT JOIN Employee E ON A.BadgeID = E.BadgeNo " & _
                                   " WHERE A.ItemID = @strItemID ORDER BY A.BadgeID"
            cmd.CommandText = strSQL
            cmd.Connection = conn
            cmd.Parameters.AddWithValue("@strItemID", strItemID)

            Dim da As New SqlDataAdapter(cmd)
            da.Fill(result)

            conn.Close()
            End Using
        Catch
        End Try

        Return result
    End Function
    Public Sub UpdateQuestionaireAnswer(ByVal objData As QuestionaireAnswerData)
        Using conn As New SqlConnection(strConnection)
        conn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = conn
        ' Only an existing answer for this badge and item is changed; when none exists, no row is
        ' added.
        cmd.CommandText = "UPDATE QuestionaireAnswer SET Answer = @Answer WHERE BadgeID = @BadgeID AND ItemID = @ItemID"
        cmd.Parameters.AddWithValue("@Answer", objData.Answer)
        cmd.Parameters.AddWithValue("@BadgeID", objData.BadgeID)
        cmd.Parameters.AddWithValue("@ItemID", objData.ItemID)
        cmd.ExecuteNonQuery()

        conn.Close()
        End Using
    End Sub
End Class

''' <summary>
''' One answer row keyed by badge and question, with every field defaulting to an empty string.
''' </summary>
Public Class QuestionaireAnswerData
    Public BadgeID As String = String.Empty
    Public ItemID As String = String.Empty
    Public Answer As String = String.Empty
End Class
End Namespace
