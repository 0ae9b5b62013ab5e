' Typed dataset the badge layouts (xrBadgeTemplate*) are designed against: table dtBadge with the
' columns they bind. At run time each layout is handed the badge DataTable itself, so this one stays
' empty and only carries the schema.
Public Class dsBadge
    Inherits System.Data.DataSet

    Private tabledtBadge As dtBadgeDataTable

    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.DataSetName = "dsBadge"
        Me.tabledtBadge = New dtBadgeDataTable()
        MyBase.Tables.Add(Me.tabledtBadge)
        Me.EndInit()
    End Sub

    Public ReadOnly Property dtBadge() As dtBadgeDataTable
        Get
            Return Me.tabledtBadge
        End Get
    End Property

    Public Class dtBadgeDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("dtBadge")
            For Each strName As String In {"BadgeNo", "BadgeNoSequence", "BadgeNoText", "CompanyLogoImage", "CompanyName", "EmpNo",
                                           "EmployeeImage", "EmployeeNo", "FirstNameMiddleName", "FullName", "LastName", "strCrew",
                                           "strDescription", "strEmpleadoNo", "strFullNameTORLALIA", "strHired", "strIMSS", "strNSS",
                                           "strRFC", "strSequence", "strYear"}
                Me.Columns.Add(strName, GetType(String))
            Next
        End Sub
    End Class

End Class
