-- EvdaTor database: the update server that MsImportScript.ImportScript reads (read only).
-- Plain T-SQL, run once on an empty database named EvdaTor. No rows: a row in EvdaTorSqlExpress
-- is a script that the tablet update runs on the main database; a row in EvdaTorSqlExpressExe
-- means a newer program is available.

CREATE TABLE EvdaTorSqlExpress (
    strScript nvarchar(max) NULL,
    dtmDate datetime NULL
)
GO

CREATE TABLE EvdaTorSqlExpressExe (
    dtmDate datetime NULL
)
GO
