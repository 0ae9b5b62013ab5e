Imports System.Drawing.Imaging
Imports DataAccessManager
Imports System.Drawing.Printing
Imports Microsoft.Office.Core
Imports DevExpress.XtraEditors.Repository
Imports MsgBox
Imports ComponentLibConstant
Imports ConfigurationConstant

Partial Public Class frmEmployeeEvdaTor
    Inherits System.Windows.Forms.Form

End Class
