' Stand-in for the Excel interop assembly (Microsoft.Office.Interop.Excel): Application, Workbooks,
' Workbook and Worksheet as far as the program uses them, writing real .xlsx files through EPPlus.
' There is no Excel process; Quit and Marshal.ReleaseComObject (which throws on these plain
' objects, inside the callers' Try) have nothing to end.

Imports OfficeOpenXml

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Private ReadOnly m_objWorkbooks As New Workbooks()

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return m_objWorkbooks
            End Get
        End Property

        ''' <summary>Closes every workbook still open without saving.</summary>
        Public Sub Quit()
            m_objWorkbooks.CloseAll()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly m_lstOpen As New List(Of Workbook)

        ''' <summary>
        ''' A new workbook with one empty sheet, named as Excel names it in the user's language
        ''' ("Hoja1" for Spanish, else "Sheet1"). The template argument is ignored.
        ''' </summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim strSheet As String = If(Globalization.CultureInfo.CurrentCulture.ThreeLetterISOLanguageName = "spa", "Hoja1", "Sheet1")
            Dim objWorkbook As New Workbook(strSheet)
            m_lstOpen.Add(objWorkbook)
            Return objWorkbook
        End Function

        Friend Sub CloseAll()
            For Each objWorkbook As Workbook In m_lstOpen
                objWorkbook.Close(False)
            Next
            m_lstOpen.Clear()
        End Sub
    End Class

    Public Class Workbook
        Private m_objPackage As ExcelPackage

        Friend Sub New(strFirstSheet As String)
            m_objPackage = New ExcelPackage()
            m_objPackage.Workbook.Worksheets.Add(strFirstSheet)
        End Sub

        ''' <summary>The worksheet with this name (case ignored) or 1-based number.</summary>
        Public ReadOnly Property Sheets(Index As Object) As Worksheet
            Get
                If m_objPackage Is Nothing Then Throw New InvalidOperationException("The workbook is closed.")
                For Each objSheet As ExcelWorksheet In m_objPackage.Workbook.Worksheets
                    If TypeOf Index Is String AndAlso String.Equals(objSheet.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return New Worksheet(Me, objSheet)
                    If Not TypeOf Index Is String AndAlso objSheet.Index = CInt(Index) Then Return New Worksheet(Me, objSheet)
                Next
                Throw New ArgumentException("No sheet " & Convert.ToString(Index) & " in the workbook.")
            End Get
        End Property

        Friend Sub SaveAs(strPath As String)
            m_objPackage.SaveAs(New IO.FileInfo(strPath))
        End Sub

        ''' <summary>Closes the workbook; changes not saved with SaveAs are dropped.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            If m_objPackage Is Nothing Then Return
            m_objPackage.Dispose()
            m_objPackage = Nothing
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly m_objWorkbook As Workbook
        Private ReadOnly m_objSheet As ExcelWorksheet

        Friend Sub New(objWorkbook As Workbook, objSheet As ExcelWorksheet)
            m_objWorkbook = objWorkbook
            m_objSheet = objSheet
        End Sub

        ''' <summary>The value of the cell at 1-based row and column.</summary>
        Public Property Cells(RowIndex As Integer, ColumnIndex As Integer) As Object
            Get
                Return m_objSheet.Cells(RowIndex, ColumnIndex).Value
            End Get
            Set(value As Object)
                m_objSheet.Cells(RowIndex, ColumnIndex).Value = value
            End Set
        End Property

        ''' <summary>Saves the whole workbook as an .xlsx file.</summary>
        Public Sub SaveAs(Filename As String)
            m_objWorkbook.SaveAs(Filename)
        End Sub
    End Class

End Namespace
