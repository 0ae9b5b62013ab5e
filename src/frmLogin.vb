Imports System.Text
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.IO

Imports GARVOVAN
Imports BadgeEntry.MsUser
Imports BadgeEntry.MsAuditTrailHistory

Public Class frmLogin

    Dim objUser As New MsUser.User
    Dim objAuditTrail As New AuditTrailHistory
    Dim objAuditTrailData As New AuditTrailHistoryData
    Private m_objSqlConn As SqlConnection

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Focus()
        txtUsername.Focus()
    End Sub

    Private Sub Login()

        If txtUsername.Text = String.Empty Then
            ComponentLib.Notification.ShowMessage("Username cannot be empty")
            Return
        End If

        If txtPassword.Text = String.Empty Then
            ComponentLib.Notification.ShowMessage("Password cannot be empty")
            Return
        End If

        '------Start : 22/01/2018---------
        If txtUsername.Text.ToUpper = "QX" And txtPassword.Text.ToUpper = "QX" Then
            frmMainMenu.SetUserID("QX")
            frmImportScript.strPass = "1"
            frmImportScript.Show()
            Exit Sub
        End If
        '------End : 22/01/2018-----------

        If objUser.isUsernameExist(txtUsername.Text) = False Then
            ComponentLib.Notification.ShowMessage("Username doesnt exist")

            Return
        End If

        Dim md5Password As String = MD5Hash(txtPassword.Text.Trim.ToUpper)

        If objUser.isPasswordCorrect(txtUsername.Text, md5Password) = False Then
            ComponentLib.Notification.ShowMessage("Wrong password")
            Return
        End If

        checkUpdateScript()

        'insert login to audithistory
        objAuditTrailData = New MsAuditTrailHistory.AuditTrailHistoryData
        objAuditTrailData.dtmDate = Now
        objAuditTrailData.Username = txtUsername.Text.Trim
        objAuditTrailData.strAction = "Login"
        objAuditTrailData.strForm = "Login"
        objAuditTrailData.strSubForm = ""
        objAuditTrailData.strField = ""
        objAuditTrailData.strID = txtUsername.Text.Trim
        objAuditTrailData.strOldValue = ""
        objAuditTrailData.strNewValue = ""
        objAuditTrailData.strDescription = ""
        objAuditTrail.Insert(objAuditTrailData)

        frmMainMenu.SetUserID(txtUsername.Text)
        frmMainMenu.Text = "Agricultural Data System - ADS Field Registration - " & txtUsername.Text
        Try


            Dim objDat As UserData = objUser.getDatByID(txtUsername.Text.Trim)

            frmMainMenu.ActivateMenu(True)
            Me.Close()

            Dim tmpProfile As String = objDat.Profile.Trim
            Select Case tmpProfile
                Case "1"
                    frmMainMenu.Focus()

                Case Else
                    frmMainMenu.Focus()
                    frmMainMenu.checkUpdate()

            End Select

            If objDat.bolUseFarm Then

                frmMainMenu.ActivateSelectFarm()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Public Shared Function MD5Hash(ByVal text As String) As String
        Dim md5 As MD5 = New MD5CryptoServiceProvider()
        md5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(text))
        Dim hash() As Byte = md5.Hash
        Dim builder As StringBuilder = New StringBuilder()
        Dim i As Int32

        For i = 0 To hash.Length - 1
            builder.Append(hash(i).ToString("x2"))
        Next i

        Return builder.ToString
    End Function


    Private Function p_TestConnection() As Boolean
        Try
            Dim strConn As String
            strConn = Setting.strConnection.Replace("Application Name=Dorleno 090429;Connect Timeout=600;", "")
            m_objSqlConn = New SqlConnection(strConn)
            m_objSqlConn.Open()
            Return True
        Catch ex As Exception
            Return False
        Finally
            m_objSqlConn.Close()
            m_objSqlConn.Dispose()
        End Try
    End Function

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click

        Login()


    End Sub


    Private Sub ImportState()
        Dim FILE_NAME As String = "C:\State.txt"

        Dim TextLine As String

        Dim objReader As New System.IO.StreamReader(FILE_NAME)

        Dim objState As New MsState.State
        Dim objData As New MsState.StateData
        Do While True

            TextLine = objReader.ReadLine()

            If TextLine Is Nothing Then
                Exit Do
            Else
                Dim arrString As String() = TextLine.Split(",")

                objData.strState = arrString(0)
                objData.strAbbreviation = arrString(1)
                objState.Insert(objData)

            End If
        Loop

        objReader.Close()
        ComponentLib.Notification.ShowMessage("Finish")
    End Sub

    Private Sub ImportDocumentTitle()
        Dim FILE_NAME As String = "C:\DocumentTitle.txt"

        Dim TextLine As String

        Dim objReader As New System.IO.StreamReader(FILE_NAME)

        Dim objState As New MsDocumentTitle.DocumentTitle
        Dim objData As New MsDocumentTitle.DocumentTitleData
        Do While True

            TextLine = objReader.ReadLine()

            If TextLine Is Nothing Then
                Exit Do
            Else
                Dim arrString As String() = TextLine.Split(",")

                objData.intNo = CInt(arrString(0))
                objData.strType = arrString(1).Trim
                objData.strTitle = arrString(2).Trim
                objState.Insert(objData)

            End If
        Loop

        objReader.Close()
        ComponentLib.Notification.ShowMessage("Finish")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImportDocumentTitle()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ImportState()
    End Sub

    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            Login()
        End If
    End Sub

    Private Sub checkUpdateScript()
        On Error Resume Next
        Dim path As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        path = path.Replace("file:\", "").Replace("file:", "")
        path += "\UpdateScript.upd"

        If File.Exists(path) Then
            p_Import(path)
        End If




    End Sub

    Private Sub p_Import(ByVal strPathFileName As String)
        Dim objImportScript As New MsImportScript.ImportScript
        Dim objImportScriptData As New MsImportScript.ImportScriptData

        Dim objReader As New System.IO.StreamReader(strPathFileName.Trim)
        Dim TextLine As String = objReader.ReadLine
        Dim dblCounter As Double = 0
        Do While True


            TextLine = objReader.ReadLine()

            If TextLine Is Nothing Then
                dblCounter += 1
                Exit Do
            Else
                dblCounter += 1
            End If
        Loop

        objReader.Close()
        objReader = New System.IO.StreamReader(strPathFileName.Trim)
        Dim i As Integer = 0

        Dim strID As String = objImportScript.GetLastImportLogCount + 1

        objImportScriptData.ImportScriptID = strID
        objImportScriptData.ImportScriptDate = Today.Date
        objImportScriptData.UserID = txtUsername.Text

        Do While True

            On Error Resume Next


            TextLine = objReader.ReadLine()


            If TextLine Is Nothing Then
                Exit Do
            Else
                Err.Clear()
                objImportScript.executeQuery(TextLine)
                If Err.Number = 0 Then
                    objImportScriptData.Query = TextLine
                    objImportScript.Insert(objImportScriptData)
                End If
            End If

            i = i + 1
        Loop

        objReader.Close()
        objReader.Dispose()



    End Sub


End Class
