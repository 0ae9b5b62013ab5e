Imports GARVOVAN.ComponentLib

''' <summary>
''' Users (MsUser). The password is stored as the login checks it: the MD5 hex of the trimmed,
''' upper-case text. Editing a user with the password box left empty keeps the stored password.
''' </summary>
Public Class frmUser
    Inherits frmMasterData

    Private objUser As New MsUser.User
    ''' <summary>
    ''' Kept so InsertData and UpdateData can read the typed password from the entry control instead
    ''' of from objData.
    ''' </summary>
    Private colPassword As MasterColumn
    Private colUserGroup As MasterColumn
    Private colModule As MasterColumn
    Private colCompany As MasterColumn

    Public Sub New()
        MyBase.New()
        Me.Text = "User"
        strFormName = "User"
        strAuditForm = "User"
        ' Username is both the record key and the value InsertData checks for duplicates.
        strKeyField = "Username"
        AddColumn("Username", "Username", bolKey:=True, bolRequired:=True)
        colPassword = AddColumn("Password", "Password", ColumnKind.Password, bolRequired:=True)
        AddColumn("Profile", "Profile", intWidth:=50)
        colUserGroup = AddColumn("UserGroup", "User Group", ColumnKind.Combo)
        colModule = AddColumn("strModuleID", "Module", ColumnKind.Combo, intWidth:=50)
        colCompany = AddColumn("strCompanyName", "Company Name", ColumnKind.Combo)
        AddColumn("strPreparerDefault", "Default Preparer", bolInGrid:=False)
        AddColumn("strState", "State", intWidth:=50)
        AddColumn("strDefaultDate", "Default Date", bolInGrid:=False)
        AddColumn("bolUseFarm", "Use Farm", ColumnKind.Check, intWidth:=60)
        AddColumn("bolUseTranslator", "Use Translator", ColumnKind.Check, intWidth:=80)
    End Sub

    Protected Overrides Sub p_FillCombo()
        Dim objUserGroup As New MsUserGroup.UserGroup
        Dim objUserModule As New MsUserModule.UserModule
        Dim objCompanyName As New MsCompanyName.CompanyName
        ' User group shows and stores the group name. Module shows strModuleName and stores
        ' strModuleID. Company shows and stores strCompanyName. Each source comes from a fresh
        ' data object on every fill.
        SetComboSource(colUserGroup, objUserGroup.GetDataTableForCombo(), "UserGroup", "UserGroup")
        SetComboSource(colModule, objUserModule.GetDataTableForCombo(), "strModuleName", "strModuleID")
        SetComboSource(colCompany, objCompanyName.GetDataTableForCombo(), "strCompanyName", "strCompanyName")
    End Sub

    Protected Overrides Function GetDataTable() As DataTable
        Return objUser.GetDataTable()
    End Function

    Protected Overrides Function NewData() As Object
        Return New MsUser.UserData
    End Function

    ''' <summary>
    ''' A single user is loaded by username through getDatByID.
    ''' </summary>
    Protected Overrides Function GetData(ByVal strKey As String) As Object
        Return objUser.getDatByID(strKey)
    End Function

    Protected Overrides Function InsertData(ByVal objData As Object) As Boolean
        ' The duplicate check runs before hashing, so a taken username leaves objData untouched
        ' and returns False.
        If objUser.isUsernameExist(objData.Username) Then
            Notification.ShowMessage("Username already exist")
            Return False
        End If
        ' The typed text overwrites whatever objData.Password held. For example, " secret "
        ' becomes "SECRET" before MD5Hash.
        objData.Password = frmLogin.MD5Hash(colPassword.ctlEntry.Text.Trim.ToUpper)
        objUser.Insert(objData)
        Return True
    End Function

    Protected Overrides Function UpdateData(ByVal objData As Object, ByVal strOldKey As String) As Boolean
        ' Text of only spaces trims to empty and counts as blank. In that case objData.Password
        ' keeps the value it already had.
        If colPassword.ctlEntry.Text.Trim <> String.Empty Then
            objData.Password = frmLogin.MD5Hash(colPassword.ctlEntry.Text.Trim.ToUpper)
        End If
        objUser.Update(objData)
        Return True
    End Function

    Protected Overrides Function DeleteData(ByVal strKey As String) As Boolean
        ' strKey is the username.
        objUser.Delete(strKey)
        Return True
    End Function
End Class
