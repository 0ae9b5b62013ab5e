' Stand-in for the DevExpress.XtraReports.UI bands: horizontal strips of a report page that hold
' controls. The report prints its detail band (and detail report bands) once per data row.
Imports System.Data
Imports System.Linq

Namespace DevExpress.XtraReports.UI

    Public MustInherit Class Band
        Inherits XRControl

        Public ReadOnly Property Controls As XRControlCollection

        Protected Sub New()
            Controls = New XRControlCollection(Me)
            HeightF = 100.0F
        End Sub
    End Class

    Public Class DetailBand
        Inherits Band
    End Class

    Public Class TopMarginBand
        Inherits Band
    End Class

    Public Class BottomMarginBand
        Inherits Band
    End Class

    ''' <summary>Printed once, above the first detail row.</summary>
    Public Class ReportHeaderBand
        Inherits Band
    End Class

    ''' <summary>Printed at the top of every page, below the top margin.</summary>
    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class BandCollection
        Inherits System.Collections.ObjectModel.Collection(Of Band)

        Private ReadOnly m_owner As XRControl

        Friend Sub New(ByVal owner As XRControl)
            m_owner = owner
        End Sub

        Public Sub AddRange(ByVal bands As Band())
            For Each b As Band In bands
                Add(b)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Band)
            item.Parent = m_owner
            MyBase.InsertItem(index, item)
        End Sub

        Friend Function Find(Of T As Band)() As T
            Return Me.OfType(Of T)().FirstOrDefault()
        End Function
    End Class

    ''' <summary>A band with its own bands and data: the report itself and its detail reports.</summary>
    Public MustInherit Class XtraReportBase
        Inherits Band

        Public ReadOnly Property Bands As BandCollection
        Public Property DataSource As Object
        Public Property DataMember As String = ""

        Protected Sub New()
            Bands = New BandCollection(Me)
        End Sub

        ''' <summary>The rows of a DataTable, DataView or a DataSet's table named by member (first table when blank); Nothing without data.</summary>
        Friend Shared Function GetRows(ByVal source As Object, ByVal member As String) As List(Of DataRow)
            Dim table As DataTable = Nothing
            If TypeOf source Is DataView Then
                Return DirectCast(source, DataView).Cast(Of DataRowView)().Select(Function(v) v.Row).ToList()
            ElseIf TypeOf source Is DataTable Then
                table = DirectCast(source, DataTable)
            ElseIf TypeOf source Is DataSet Then
                Dim ds As DataSet = DirectCast(source, DataSet)
                Dim strTable As String = If(member, "").Split("."c)(0)
                If strTable <> "" AndAlso ds.Tables.Contains(strTable) Then
                    table = ds.Tables(strTable)
                ElseIf strTable = "" AndAlso ds.Tables.Count > 0 Then
                    table = ds.Tables(0)
                End If
            End If
            If table Is Nothing Then Return Nothing
            Return table.Rows.Cast(Of DataRow)().Where(Function(r) r.RowState <> DataRowState.Deleted).ToList()
        End Function
    End Class

    ''' <summary>
    ''' Repeats its bands for each row of its data: the master row's child rows when DataMember names a
    ''' relation, else the rows of its own non-empty DataSource, else once for the master row (the badge
    ''' layouts give it their design-time dataset, so each badge prints once per report row).
    ''' </summary>
    Public Class DetailReportBand
        Inherits XtraReportBase

        Public Property Level As Integer

        Friend Function RowsFor(ByVal master As DataRow) As List(Of DataRow)
            If master IsNot Nothing AndAlso Not String.IsNullOrEmpty(DataMember) Then
                Dim strRelation As String = DataMember.Substring(DataMember.LastIndexOf("."c) + 1)
                If master.Table.ChildRelations.Contains(strRelation) Then
                    Return master.GetChildRows(strRelation).ToList()
                End If
            End If
            Dim rows As List(Of DataRow) = GetRows(DataSource, DataMember)
            If rows IsNot Nothing AndAlso rows.Count > 0 Then Return rows
            Return New List(Of DataRow) From {master}
        End Function
    End Class

End Namespace
