Imports System.IO
Imports Xunit

''' <summary>
''' Starts the SQL Server stand-in on a fresh, empty data folder for the tests of the collection
''' "Database"; the stand-in creates the program's database from src/Database on first login.
''' </summary>
Public Class DatabaseFixture
    Implements IDisposable

    ''' <summary>
    ''' Killed in Dispose; through the collection fixture below, tests of the "Database" collection
    ''' share this one process and database, so their rows accumulate from test to test.
    ''' </summary>
    Private ReadOnly m_objServer As Process
    Private ReadOnly m_strDataPath As String

    Public Sub New()
        Dim strRoot As String = AppDomain.CurrentDomain.BaseDirectory
        ' Climbs parent folders from the output folder until one holds src/Database; that path
        ' becomes the server's scripts folder.
        Do Until Directory.Exists(Path.Combine(strRoot, "src", "Database"))
            strRoot = Path.GetDirectoryName(strRoot.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        m_strDataPath = Path.Combine(Path.GetTempPath(), "badgeentry-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(m_strDataPath)

        Dim objInfo As New ProcessStartInfo("mono", String.Format("""{0}"" --port 14331 --data ""{1}"" --scripts ""{2}""",
            Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe"), m_strDataPath, Path.Combine(strRoot, "src", "Database")))
        objInfo.UseShellExecute = False
        objInfo.RedirectStandardOutput = True
        m_objServer = Process.Start(objInfo)
        ' Blocks until a server output line starts with "listening"; if the output ends first, the
        ' process has exited and construction fails.
        Do
            Dim strLine As String = m_objServer.StandardOutput.ReadLine()
            If strLine Is Nothing Then Throw New InvalidOperationException("The SQL Server stand-in did not start.")
            If strLine.StartsWith("listening") Then Exit Do
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Waits for the exit before deleting the data folder, which the process would otherwise
        ' still be using.
        m_objServer.Kill()
        m_objServer.WaitForExit()
        Directory.Delete(m_strDataPath, True)
    End Sub
End Class

<CollectionDefinition("Database")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of DatabaseFixture)
End Class
