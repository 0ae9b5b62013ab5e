' Holds the shared connection string, read when the module is first used.
Imports System.Data.SqlClient

Module Setting
    Dim DA As New GARVOVAN.SystemManager.DataAccess

    Public strConnection As String = DA.GetConnectionString()

End Module
