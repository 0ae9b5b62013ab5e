' Toolbar handlers for the I-9 form run inside try blocks that pass any exception to p_ShowEx.
' Save turns editing off, checks mandatory fields, copies the UI into objFormI9Data, and writes it
' through objFormI9.Update only when bolEdit is set. It then re-enables editing and shows a
' tooltip.
Imports BadgeEntry.GlobalClass
Imports DataAccessManager.MainDAdata
Imports DevExpress.XtraEditors.Controls
Imports ExceptionHandler.ExHandler
Imports BadgeEntry.MsFormI9
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Grid
Imports BarcodeLib.Barcode.Linear
Imports BadgeEntry.MsFormI9EmployeeAnswers

Partial Public Class frmFormI9New
    Inherits Form

#Region "Toolbar"
    Private Sub p_BtnDeleteClick()
        Try

        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    Private Sub p_BtnRefreshClick()
        Try
            p_ActiveEditButton()
        Catch ex As Exception
            p_ShowEx(ex)
        End Try
    End Sub
    Private Sub p_BtnSaveClick()
        Try
            p_NonActiveEditButton()

            ' On failed validation the early exit skips p_ActiveEditButton, so the edit buttons
            ' stay inactive.
            If Not p_ValidateAllMandatoryField() Then
                Exit Sub
            End If

            p_UIToData()
            If bolEdit Then
                objFormI9.Update(objFormI9Data)
            End If

            p_ActiveEditButton()
            frmMainMenu.ShowTooltip("data has been saved successfully")
        Catch ex As Exception
            p_ShowEx(ex)
        End Try

    End Sub
#End Region
End Class
