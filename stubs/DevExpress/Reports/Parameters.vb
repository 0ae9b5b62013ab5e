' Stand-in for DevExpress.XtraReports.Parameters: named values a caller sets on a report
' (report.Parameters("prmDate").Value = ...) and its labels show.
Imports System.ComponentModel

Namespace DevExpress.XtraReports.Parameters

    Public Class Parameter
        Inherits Component

        Public Property Name As String = ""
        Public Property Description As String = ""
        Public Property Value As Object
        Public Property Visible As Boolean = True
    End Class

    Public Class ParameterCollection
        Inherits System.Collections.ObjectModel.Collection(Of Parameter)

        Public Sub AddRange(ByVal parameters As Parameter())
            For Each p As Parameter In parameters
                Add(p)
            Next
        End Sub

        ''' <summary>The parameter with this name, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Parameter
            Get
                For Each p As Parameter In Me
                    If String.Equals(p.Name, name, StringComparison.Ordinal) Then Return p
                Next
                Return Nothing
            End Get
        End Property
    End Class

End Namespace
