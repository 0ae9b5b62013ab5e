Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Image
Imports System.Data.DataTable
Imports DataAccessManager
Imports ExceptionHandler
Imports MsgBox
Imports BadgeEntry.ComponentLibConstant

Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

#Region " Method "

    ''' <summary>
    ''' Copies every control on the settings screen into three data objects:
    ''' m_objCompanyInformationData, m_objSettingData and m_objSettingParameterData. It also has a
    ''' file side effect: each chosen signature image is copied into the "Employee Image" folder
    ''' under the application folder before its paths are stored. There is no Try block here, so a
    ''' failed copy or a failed number conversion stops the method part way through. Fields assigned
    ''' before that point keep their new values, and the later ones keep their old ones.
    ''' </summary>
    Private Sub p_UIToData()
        '=========================================== COMPANY INFORMATION, PREPARER INFORMATION AND EMPLOYER INFORMATION
        m_objCompanyInformationData.CompanyName = Me.txtCompanyName.Text.Trim
        ' The export folders are trimmed before they are stored. The preparer and employer text
        ' fields below are stored exactly as typed.
        m_objCompanyInformationData.ExportToDatatrackPath = Me.txtExportToDatatrackPath.Text.Trim
        ' Each export folder is stored as the trimmed box text. There is no existence check and no
        ' trailing separator is added, so "C:\Out\" and "C:\Out" are saved as different strings. A
        ' box holding only spaces is saved as an empty string.
        m_objCompanyInformationData.ExportToFamousPath = Me.txtExportToFamousPath.Text.Trim
        ' The PDF folder is read from txtExportToPDFPath but stored in ExportToPDF. The badge
        ' online, Datatech and Excel folders below are copied the same trimmed way into properties
        ' named after them.
        m_objCompanyInformationData.ExportToPDF = Me.txtExportToPDFPath.Text.Trim
        m_objCompanyInformationData.ExportToBadgeOnline = Me.txtExportToBadgeOnline.Text.Trim
        m_objCompanyInformationData.ExportToDatatech = Me.txtExportToDatatech.Text.Trim
        m_objCompanyInformationData.ExportToExcel = Me.txtExportToExcel.Text.Trim
        '------------------------------------------------------------------------------------

        m_objSettingData.PreparerUseInReport = Me.chkPreparerUseInReport.Checked

        ' Preparer 1 block. Its title is not set here; titles 1 to 5 are assigned together after
        ' preparer 5.
        m_objSettingData.PreparerPrintName = Me.txtPreparerPrintName.Text
        ' Names, first names, streets, cities and zip codes for every preparer slot are copied
        ' without trimming. A box holding only spaces is therefore saved as spaces, not as an
        ' empty string.
        m_objSettingData.PreparerPrintNameFirst = Me.txtPreparerPrintNameFirst.Text
        m_objSettingData.PreparerStreetNameAndNo = Me.txtPreparerStreetNameAndNo.Text
        m_objSettingData.PreparerCity = Me.txtPreparerCity.Text
        ' This method does no numeric conversion of the zip code. Whatever the box holds,
        ' including letters or a leading zero as in "02134", is handed to the property unchanged.
        m_objSettingData.PreparerZipCode = Me.txtPreparerZipCode.Text
        ' IIf evaluates both arguments. A combo box with no selection gives an empty string, not
        ' Nothing, so the state field never holds Nothing for a preparer.
        m_objSettingData.PreparerState = IIf(Me.cmbPreparerState.SelectedValue Is Nothing, "", Me.cmbPreparerState.SelectedValue)
        ' In Visual Basic, comparing a Nothing string with "" using <> gives False. So a picture
        ' box whose ImageLocation was never set goes to the Else branch and clears both signature
        ' paths.
        If Me.imgPreparerSignature.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            ' A location can be set while no image is loaded. That case clears both paths and
            ' copies nothing.
            If Me.imgPreparerSignature.Image Is Nothing Then
                ' In every branch of a slot's signature code, the relative path and the report
                ' path are set together. After a run completes, the two fields always describe the
                ' same file or are both empty.
                m_objSettingData.PreparerSignature = String.Empty
                m_objSettingData.PreparerSignatureReport = String.Empty
            Else
                ' The file name is the text after the last backslash or slash. For "D:\Scans\sig.png",
                ' X is 8 and Y is 16, so Substring(9, 7) gives "sig.png". If there is neither, X
                ' is -1 and the whole string is used.
                Dim strTemp As String = Me.imgPreparerSignature.ImageLocation.Trim
                ' Both separators are searched because a location may use either form.
                ' "D:/Scans/sig.png" gives X = 8 and the same "sig.png" as the backslash form.
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                ' Y is the full length, so Y - X - 1 is the count of characters after the
                ' separator: 16 - 8 - 1 = 7 in the example above.
                Dim Y As Integer = strTemp.Length
                ' A location that ends in a separator, such as "D:\Scans\", gives a count of 0 and
                ' so an empty file name.
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                ' Only the bare file name is kept, so two source files with the same name in
                ' different folders start from the same destination name.
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                ' Strips the URI prefix so the copy gets a plain file system path. For the example
                ' above, "file:\C:\App" becomes "C:\App".
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                ' Without a drive colon, the base came from a network share, as in "server\share".
                ' The leading "\\" turns it back into the UNC form "\\server\share".
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                ' This first full path, for example "C:\App\Employee Image\sig.png", is only the
                ' candidate passed to p_SignatureFileName. It is rebuilt below because the helper
                ' may return a different name.
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                ' If a file with this name is already in the folder with different content, it is
                ' kept and the new source is copied under a unique name instead. The overwrite flag
                ' only matters if the file appears between this check and the copy. Picking an
                ' image that already sits in Employee Image skips the copy, because the source and
                ' destination hold the same content.
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature.ImageLocation, strDestinationFileFullPath, strFileName)
                ' When the helper keeps the name, this path is the same as before. When it adds a
                ' suffix, the path becomes "C:\App\Employee Image\sig_" followed by 32 hex digits
                ' and ".png". That file did not exist before, so the copy below runs.
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' The copy is skipped only when the final path already exists. That happens when
                ' the helper kept the plain name and a file by that name is already there, either
                ' with matching content or because the source could not be found for the
                ' comparison.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    ' The Employee Image folder is not created here. File.Copy throws if the
                    ' folder is missing or the source cannot be read.
                    IO.File.Copy(Me.imgPreparerSignature.ImageLocation, strDestinationFileFullPath, True)
                End If
                ' The stored value is relative to the application folder, for example "Employee
                ' Image\sig.png".
                m_objSettingData.PreparerSignature = strDestinationFileRelativePath
                ' The report path is built from StartPath, not strBasePath, so it keeps the URI
                ' prefix. For example: "file:\C:\App\Employee Image\sig.png".
                m_objSettingData.PreparerSignatureReport = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            ' No image location means no signature, so both the relative path and the report path
            ' are cleared together.
            m_objSettingData.PreparerSignature = String.Empty
            ' Clearing the paths deletes nothing. A signature file copied into Employee Image on
            ' an earlier save stays on disk after the picture is removed from its slot.
            m_objSettingData.PreparerSignatureReport = String.Empty
        End If

        ' Preparer 2 uses the same field layout as preparer 1. Its title is set in the grouped
        ' block after preparer 5.
        m_objSettingData.PreparerPrintName2 = Me.txtPreparerPrintName2.Text
        ' A slot's text fields are assigned before its signature is copied. If that copy throws,
        ' this slot's text is already updated. Its two signature fields, every later slot, the
        ' employer and the parameters keep their previous values.
        m_objSettingData.PreparerPrintNameFirst2 = Me.txtPreparerPrintNameFirst2.Text
        m_objSettingData.PreparerStreetNameAndNo2 = Me.txtPreparerStreetNameAndNo2.Text
        m_objSettingData.PreparerCity2 = Me.txtPreparerCity2.Text
        m_objSettingData.PreparerZipCode2 = Me.txtPreparerZipCode2.Text
        ' IIf returns Object, so the selected value, or the empty string, reaches the property as
        ' an Object. It is converted to the property's type only when it is assigned.
        m_objSettingData.PreparerState2 = IIf(Me.cmbPreparerState2.SelectedValue Is Nothing, "", Me.cmbPreparerState2.SelectedValue)
        ' Preparer 2 signature follows the same copy rules as preparer 1. It shares the Employee
        ' Image folder with every other slot, so a file name already used by another slot for
        ' another picture is copied under a unique name.
        If Me.imgPreparerSignature2.ImageLocation <> "" Then
            ' Each slot declares its own StartPath inside its If block, so the same name can be
            ' reused in every block without clashing. The value is computed again each time, but
            ' it is the same for all slots in one run.
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature2.Image Is Nothing Then
                m_objSettingData.PreparerSignature2 = String.Empty
                m_objSettingData.PreparerSignatureReport2 = String.Empty
            Else
                ' The trim affects only the file name taken from the location. The helper call and
                ' File.Copy below use ImageLocation exactly as it stands.
                Dim strTemp As String = Me.imgPreparerSignature2.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                ' Slots are processed in order, so slot 2 sees any file slot 1 wrote just before.
                ' Suppose slot 1 copied "D:\A\sig.png" to "Employee Image\sig.png" and slot 2
                ' picks "D:\B\sig.png" with other bytes: slot 2 gets "sig_" plus 32 hex digits
                ' plus ".png". If slot 2 picks the same "D:\A\sig.png", the bytes match and both
                ' slots store "Employee Image\sig.png".
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature2.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature2.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature2 = strDestinationFileRelativePath
                ' With StartPath "file:\C:\App" and a suffixed name, this value is
                ' "file:\C:\App\Employee Image\sig_" followed by the hex digits and ".png". Only
                ' the prefix differs from the relative path stored just above.
                m_objSettingData.PreparerSignatureReport2 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature2 = String.Empty
            m_objSettingData.PreparerSignatureReport2 = String.Empty
        End If

        ' Preparer 3 fields; the title is assigned later with titles 1 to 5.
        m_objSettingData.PreparerPrintName3 = Me.txtPreparerPrintName3.Text
        m_objSettingData.PreparerPrintNameFirst3 = Me.txtPreparerPrintNameFirst3.Text
        m_objSettingData.PreparerStreetNameAndNo3 = Me.txtPreparerStreetNameAndNo3.Text
        m_objSettingData.PreparerCity3 = Me.txtPreparerCity3.Text
        m_objSettingData.PreparerZipCode3 = Me.txtPreparerZipCode3.Text
        m_objSettingData.PreparerState3 = IIf(Me.cmbPreparerState3.SelectedValue Is Nothing, "", Me.cmbPreparerState3.SelectedValue)
        ' Preparer 3 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature3.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            ' The Image check comes before any name parsing. A slot with a location but no loaded
            ' picture therefore reads no file and copies nothing.
            If Me.imgPreparerSignature3.Image Is Nothing Then
                m_objSettingData.PreparerSignature3 = String.Empty
                m_objSettingData.PreparerSignatureReport3 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature3.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                ' For a location with no separator, such as "sig.png", X is -1 and Y is 7, so
                ' Substring(0, 7) returns the whole name. File.Exists and File.Copy then resolve
                ' that bare source name against the process's current directory.
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                ' A base that keeps its drive colon, such as "C:\App", is left unchanged, and so
                ' is one that starts with "/". Only a base with neither gets the "\\" prefix.
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature3.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature3.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature3 = strDestinationFileRelativePath
                ' The report path and the relative path end in the same "Employee Image\..." text.
                ' Code that reads either one finds the same file name.
                m_objSettingData.PreparerSignatureReport3 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature3 = String.Empty
            m_objSettingData.PreparerSignatureReport3 = String.Empty
        End If

        ' Preparer 4 fields; the title is assigned later with titles 1 to 5.
        m_objSettingData.PreparerPrintName4 = Me.txtPreparerPrintName4.Text
        m_objSettingData.PreparerPrintNameFirst4 = Me.txtPreparerPrintNameFirst4.Text
        m_objSettingData.PreparerStreetNameAndNo4 = Me.txtPreparerStreetNameAndNo4.Text
        m_objSettingData.PreparerCity4 = Me.txtPreparerCity4.Text
        m_objSettingData.PreparerZipCode4 = Me.txtPreparerZipCode4.Text
        m_objSettingData.PreparerState4 = IIf(Me.cmbPreparerState4.SelectedValue Is Nothing, "", Me.cmbPreparerState4.SelectedValue)
        ' Preparer 4 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature4.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature4.Image Is Nothing Then
                m_objSettingData.PreparerSignature4 = String.Empty
                m_objSettingData.PreparerSignatureReport4 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature4.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                ' The folder name "Employee Image" is written twice in each signature block: once
                ' for the candidate and once for the final relative path. Renaming the folder
                ' means changing both in all 26 signature blocks, the 25 preparer slots and the
                ' employer.
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature4.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature4.ImageLocation, strDestinationFileFullPath, True)
                End If
                ' The relative path names a file under the application folder, so it stays
                ' meaningful if the whole installation is moved. The report path below does not,
                ' because it embeds StartPath.
                m_objSettingData.PreparerSignature4 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport4 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature4 = String.Empty
            m_objSettingData.PreparerSignatureReport4 = String.Empty
        End If

        ' Preparer 5 fields; the title is assigned just below with titles 1 to 5.
        m_objSettingData.PreparerPrintName5 = Me.txtPreparerPrintName5.Text
        m_objSettingData.PreparerPrintNameFirst5 = Me.txtPreparerPrintNameFirst5.Text
        m_objSettingData.PreparerStreetNameAndNo5 = Me.txtPreparerStreetNameAndNo5.Text
        m_objSettingData.PreparerCity5 = Me.txtPreparerCity5.Text
        m_objSettingData.PreparerZipCode5 = Me.txtPreparerZipCode5.Text
        m_objSettingData.PreparerState5 = IIf(Me.cmbPreparerState5.SelectedValue Is Nothing, "", Me.cmbPreparerState5.SelectedValue)
        ' Preparer 5 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature5.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature5.Image Is Nothing Then
                m_objSettingData.PreparerSignature5 = String.Empty
                m_objSettingData.PreparerSignatureReport5 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature5.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                ' When a file with the candidate name already exists, the helper reads both whole
                ' files into memory before deciding. Each such slot costs two full file reads
                ' before any copy.
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature5.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature5.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature5 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport5 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature5 = String.Empty
            m_objSettingData.PreparerSignatureReport5 = String.Empty
        End If

        ' Titles for preparers 1 to 5 are assigned here together. From preparer 6 onward, each
        ' title is set at the start of its own block.
        m_objSettingData.PreparerPrintTitle = Me.txtPreparerPrintTitle.Text
        ' Titles 1 to 6 are assigned only after the signatures of slots 1 to 6 have been copied. A
        ' copy failure in any of those slots leaves all six titles unassigned, even for slots
        ' whose other text was already set.
        m_objSettingData.PreparerPrintTitle2 = Me.txtPreparerPrintTitle2.Text
        m_objSettingData.PreparerPrintTitle3 = Me.txtPreparerPrintTitle3.Text
        m_objSettingData.PreparerPrintTitle4 = Me.txtPreparerPrintTitle4.Text
        m_objSettingData.PreparerPrintTitle5 = Me.txtPreparerPrintTitle5.Text
        m_objSettingData.PreparerPrintTitle6 = Me.txtPreparerPrintTitle6.Text
        ' Preparer 6 fields. Its title was set on the line above, as part of the grouped titles.
        m_objSettingData.PreparerPrintName6 = Me.txtPreparerPrintName6.Text
        ' Slot 6 follows slot 5's layout except that its title was already set with the grouped
        ' titles. Its signature is still copied only after these text fields.
        m_objSettingData.PreparerPrintNameFirst6 = Me.txtPreparerPrintNameFirst6.Text
        m_objSettingData.PreparerStreetNameAndNo6 = Me.txtPreparerStreetNameAndNo6.Text
        m_objSettingData.PreparerCity6 = Me.txtPreparerCity6.Text
        m_objSettingData.PreparerZipCode6 = Me.txtPreparerZipCode6.Text
        m_objSettingData.PreparerState6 = IIf(Me.cmbPreparerState6.SelectedValue Is Nothing, "", Me.cmbPreparerState6.SelectedValue)
        ' Preparer 6 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature6.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            ' A slot whose picture box has a location but no image has both signature fields
            ' overwritten with empty strings. Paths stored for it on an earlier save are lost from
            ' the data object.
            If Me.imgPreparerSignature6.Image Is Nothing Then
                m_objSettingData.PreparerSignature6 = String.Empty
                m_objSettingData.PreparerSignatureReport6 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature6.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature6.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature6.ImageLocation, strDestinationFileFullPath, True)
                End If
                ' Two slots that picked byte-identical files with the same name store the same
                ' relative path and share one file in the folder. Neither slot owns the file
                ' alone.
                m_objSettingData.PreparerSignature6 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport6 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature6 = String.Empty
            m_objSettingData.PreparerSignatureReport6 = String.Empty
        End If

        ' Preparer 7 fields, starting with its title. Every slot from 7 to 25 has the same layout.
        m_objSettingData.PreparerPrintTitle7 = Me.txtPreparerPrintTitle7.Text
        ' From this slot on, the title, name, first name, street, city, zip and state are assigned
        ' in that order before the signature. A failed copy in any of slots 7 to 25 leaves that
        ' slot's title already saved.
        m_objSettingData.PreparerPrintName7 = Me.txtPreparerPrintName7.Text
        m_objSettingData.PreparerPrintNameFirst7 = Me.txtPreparerPrintNameFirst7.Text
        m_objSettingData.PreparerStreetNameAndNo7 = Me.txtPreparerStreetNameAndNo7.Text
        m_objSettingData.PreparerCity7 = Me.txtPreparerCity7.Text
        m_objSettingData.PreparerZipCode7 = Me.txtPreparerZipCode7.Text
        m_objSettingData.PreparerState7 = IIf(Me.cmbPreparerState7.SelectedValue Is Nothing, "", Me.cmbPreparerState7.SelectedValue)
        ' Preparer 7 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature7.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature7.Image Is Nothing Then
                m_objSettingData.PreparerSignature7 = String.Empty
                m_objSettingData.PreparerSignatureReport7 = String.Empty
            Else
                ' As in every slot, strTemp is used only to find the file name. It is not passed
                ' to the helper or to File.Copy.
                Dim strTemp As String = Me.imgPreparerSignature7.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                ' Every call to the helper makes a new GUID. Suppose slots 7 and 8 pick two
                ' different files named "sig.png" while the folder already holds a third,
                ' unrelated "sig.png": each slot is compared against that plain-name file, and
                ' each gets its own distinct suffixed name.
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature7.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature7.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature7 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport7 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature7 = String.Empty
            m_objSettingData.PreparerSignatureReport7 = String.Empty
        End If

        ' Preparer 8 fields, title first.
        m_objSettingData.PreparerPrintTitle8 = Me.txtPreparerPrintTitle8.Text
        ' The slot's text boxes and its picture box are independent. A slot with empty text fields
        ' but a loaded picture still has its picture copied and both signature paths filled.
        m_objSettingData.PreparerPrintName8 = Me.txtPreparerPrintName8.Text
        m_objSettingData.PreparerPrintNameFirst8 = Me.txtPreparerPrintNameFirst8.Text
        m_objSettingData.PreparerStreetNameAndNo8 = Me.txtPreparerStreetNameAndNo8.Text
        m_objSettingData.PreparerCity8 = Me.txtPreparerCity8.Text
        m_objSettingData.PreparerZipCode8 = Me.txtPreparerZipCode8.Text
        m_objSettingData.PreparerState8 = IIf(Me.cmbPreparerState8.SelectedValue Is Nothing, "", Me.cmbPreparerState8.SelectedValue)
        ' Preparer 8 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature8.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            ' The check is on the Image property, not on whether the file at the location still
            ' exists. A loaded picture whose source file was deleted afterwards goes on to the
            ' copy path.
            If Me.imgPreparerSignature8.Image Is Nothing Then
                m_objSettingData.PreparerSignature8 = String.Empty
                m_objSettingData.PreparerSignatureReport8 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature8.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature8.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature8.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature8 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport8 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature8 = String.Empty
            m_objSettingData.PreparerSignatureReport8 = String.Empty
        End If

        ' Preparer 9 fields, title first.
        m_objSettingData.PreparerPrintTitle9 = Me.txtPreparerPrintTitle9.Text
        ' The property digit and the control digit are paired by hand on every line. When editing
        ' a slot, the suffix of each control name and of its property must be kept equal.
        m_objSettingData.PreparerPrintName9 = Me.txtPreparerPrintName9.Text
        m_objSettingData.PreparerPrintNameFirst9 = Me.txtPreparerPrintNameFirst9.Text
        m_objSettingData.PreparerStreetNameAndNo9 = Me.txtPreparerStreetNameAndNo9.Text
        m_objSettingData.PreparerCity9 = Me.txtPreparerCity9.Text
        m_objSettingData.PreparerZipCode9 = Me.txtPreparerZipCode9.Text
        m_objSettingData.PreparerState9 = IIf(Me.cmbPreparerState9.SelectedValue Is Nothing, "", Me.cmbPreparerState9.SelectedValue)
        ' Preparer 9 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature9.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature9.Image Is Nothing Then
                m_objSettingData.PreparerSignature9 = String.Empty
                m_objSettingData.PreparerSignatureReport9 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature9.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                ' The helper's existence checks use ImageLocation as given. A location that
                ' File.Exists does not report as an existing file leaves the plain name in place,
                ' and the copy below is then attempted from that location if no file with that
                ' name is in the folder.
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature9.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature9.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature9 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport9 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature9 = String.Empty
            m_objSettingData.PreparerSignatureReport9 = String.Empty
        End If

        ' Preparer 10 fields, title first.
        m_objSettingData.PreparerPrintTitle10 = Me.txtPreparerPrintTitle10.Text
        ' Name, first name and title are kept as separate fields. This method never combines them
        ' into one display name.
        m_objSettingData.PreparerPrintName10 = Me.txtPreparerPrintName10.Text
        m_objSettingData.PreparerPrintNameFirst10 = Me.txtPreparerPrintNameFirst10.Text
        m_objSettingData.PreparerStreetNameAndNo10 = Me.txtPreparerStreetNameAndNo10.Text
        m_objSettingData.PreparerCity10 = Me.txtPreparerCity10.Text
        m_objSettingData.PreparerZipCode10 = Me.txtPreparerZipCode10.Text
        m_objSettingData.PreparerState10 = IIf(Me.cmbPreparerState10.SelectedValue Is Nothing, "", Me.cmbPreparerState10.SelectedValue)
        ' Preparer 10 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature10.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature10.Image Is Nothing Then
                m_objSettingData.PreparerSignature10 = String.Empty
                m_objSettingData.PreparerSignatureReport10 = String.Empty
            Else
                ' The location is read from the picture box at save time, so the value used is
                ' whatever the box holds when this method runs.
                Dim strTemp As String = Me.imgPreparerSignature10.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature10.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature10.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature10 = strDestinationFileRelativePath
                ' Picking a new picture for a slot stores the new name here. The file copied for
                ' the old picture is left in the folder.
                m_objSettingData.PreparerSignatureReport10 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature10 = String.Empty
            m_objSettingData.PreparerSignatureReport10 = String.Empty
        End If

        ' Preparer 11 fields, title first.
        m_objSettingData.PreparerPrintTitle11 = Me.txtPreparerPrintTitle11.Text
        ' Title 11 is assigned before the rest of the slot. A failure in an earlier slot's copy
        ' means this line is never reached.
        m_objSettingData.PreparerPrintName11 = Me.txtPreparerPrintName11.Text
        m_objSettingData.PreparerPrintNameFirst11 = Me.txtPreparerPrintNameFirst11.Text
        m_objSettingData.PreparerStreetNameAndNo11 = Me.txtPreparerStreetNameAndNo11.Text
        m_objSettingData.PreparerCity11 = Me.txtPreparerCity11.Text
        m_objSettingData.PreparerZipCode11 = Me.txtPreparerZipCode11.Text
        m_objSettingData.PreparerState11 = IIf(Me.cmbPreparerState11.SelectedValue Is Nothing, "", Me.cmbPreparerState11.SelectedValue)
        ' Preparer 11 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature11.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature11.Image Is Nothing Then
                m_objSettingData.PreparerSignature11 = String.Empty
                m_objSettingData.PreparerSignatureReport11 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature11.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature11.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature11.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature11 = strDestinationFileRelativePath
                ' The report path is stored exactly as built, including the "file:\" prefix. This
                ' method does not convert it to a plain path.
                m_objSettingData.PreparerSignatureReport11 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature11 = String.Empty
            m_objSettingData.PreparerSignatureReport11 = String.Empty
        End If

        ' Preparer 12 fields, title first.
        m_objSettingData.PreparerPrintTitle12 = Me.txtPreparerPrintTitle12.Text
        ' Slot 12 text fields are copied untrimmed, like every preparer slot.
        m_objSettingData.PreparerPrintName12 = Me.txtPreparerPrintName12.Text
        m_objSettingData.PreparerPrintNameFirst12 = Me.txtPreparerPrintNameFirst12.Text
        m_objSettingData.PreparerStreetNameAndNo12 = Me.txtPreparerStreetNameAndNo12.Text
        m_objSettingData.PreparerCity12 = Me.txtPreparerCity12.Text
        m_objSettingData.PreparerZipCode12 = Me.txtPreparerZipCode12.Text
        m_objSettingData.PreparerState12 = IIf(Me.cmbPreparerState12.SelectedValue Is Nothing, "", Me.cmbPreparerState12.SelectedValue)
        ' Preparer 12 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature12.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature12.Image Is Nothing Then
                m_objSettingData.PreparerSignature12 = String.Empty
                m_objSettingData.PreparerSignatureReport12 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature12.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                ' If a file with the candidate name exists, p_SameFileContent reads both files. A
                ' read failure on either, such as a locked or unreadable file, throws out of this
                ' method before the slot's signature fields are set.
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature12.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature12.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature12 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport12 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature12 = String.Empty
            m_objSettingData.PreparerSignatureReport12 = String.Empty
        End If

        ' Preparer 13 fields, title first.
        m_objSettingData.PreparerPrintTitle13 = Me.txtPreparerPrintTitle13.Text
        ' Titles for slots 7 to 25 are stored untrimmed, the same as names and addresses.
        m_objSettingData.PreparerPrintName13 = Me.txtPreparerPrintName13.Text
        m_objSettingData.PreparerPrintNameFirst13 = Me.txtPreparerPrintNameFirst13.Text
        m_objSettingData.PreparerStreetNameAndNo13 = Me.txtPreparerStreetNameAndNo13.Text
        m_objSettingData.PreparerCity13 = Me.txtPreparerCity13.Text
        m_objSettingData.PreparerZipCode13 = Me.txtPreparerZipCode13.Text
        m_objSettingData.PreparerState13 = IIf(Me.cmbPreparerState13.SelectedValue Is Nothing, "", Me.cmbPreparerState13.SelectedValue)
        ' Preparer 13 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature13.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature13.Image Is Nothing Then
                m_objSettingData.PreparerSignature13 = String.Empty
                m_objSettingData.PreparerSignatureReport13 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature13.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature13.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' The stored relative path always uses a backslash after "Employee Image",
                ' whatever separator the picked location used. "D:/Scans/sig.png" still yields
                ' "Employee Image\sig.png".
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature13.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature13 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport13 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature13 = String.Empty
            m_objSettingData.PreparerSignatureReport13 = String.Empty
        End If

        ' Preparer 14 fields, title first.
        m_objSettingData.PreparerPrintTitle14 = Me.txtPreparerPrintTitle14.Text
        ' Slot 14 follows the slot 7 layout: title first, then the text fields, then the state.
        m_objSettingData.PreparerPrintName14 = Me.txtPreparerPrintName14.Text
        m_objSettingData.PreparerPrintNameFirst14 = Me.txtPreparerPrintNameFirst14.Text
        m_objSettingData.PreparerStreetNameAndNo14 = Me.txtPreparerStreetNameAndNo14.Text
        m_objSettingData.PreparerCity14 = Me.txtPreparerCity14.Text
        m_objSettingData.PreparerZipCode14 = Me.txtPreparerZipCode14.Text
        m_objSettingData.PreparerState14 = IIf(Me.cmbPreparerState14.SelectedValue Is Nothing, "", Me.cmbPreparerState14.SelectedValue)
        ' Preparer 14 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature14.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature14.Image Is Nothing Then
                m_objSettingData.PreparerSignature14 = String.Empty
                m_objSettingData.PreparerSignatureReport14 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature14.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                ' Windows file names are compared without regard to case. A picked "SIG.PNG"
                ' therefore maps to an existing "sig.png" in the folder, and the two are compared
                ' by content.
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature14.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature14.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature14 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport14 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature14 = String.Empty
            m_objSettingData.PreparerSignatureReport14 = String.Empty
        End If

        ' Preparer 15 fields, title first.
        m_objSettingData.PreparerPrintTitle15 = Me.txtPreparerPrintTitle15.Text
        ' The combo box state is guarded by IIf the same way as in every other preparer slot, so
        ' PreparerState15 ends up as an empty string rather than Nothing.
        m_objSettingData.PreparerPrintName15 = Me.txtPreparerPrintName15.Text
        m_objSettingData.PreparerPrintNameFirst15 = Me.txtPreparerPrintNameFirst15.Text
        m_objSettingData.PreparerStreetNameAndNo15 = Me.txtPreparerStreetNameAndNo15.Text
        m_objSettingData.PreparerCity15 = Me.txtPreparerCity15.Text
        m_objSettingData.PreparerZipCode15 = Me.txtPreparerZipCode15.Text
        m_objSettingData.PreparerState15 = IIf(Me.cmbPreparerState15.SelectedValue Is Nothing, "", Me.cmbPreparerState15.SelectedValue)
        ' Preparer 15 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature15.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature15.Image Is Nothing Then
                m_objSettingData.PreparerSignature15 = String.Empty
                m_objSettingData.PreparerSignatureReport15 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature15.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature15.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' When the helper returned the plain name because the contents match, no write
                ' happens. The existing file in the folder is left as it is.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature15.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature15 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport15 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature15 = String.Empty
            m_objSettingData.PreparerSignatureReport15 = String.Empty
        End If

        ' Preparer 16 fields, title first.
        m_objSettingData.PreparerPrintTitle16 = Me.txtPreparerPrintTitle16.Text
        ' Slot 16's text is saved even if its picture later fails to copy.
        m_objSettingData.PreparerPrintName16 = Me.txtPreparerPrintName16.Text
        m_objSettingData.PreparerPrintNameFirst16 = Me.txtPreparerPrintNameFirst16.Text
        m_objSettingData.PreparerStreetNameAndNo16 = Me.txtPreparerStreetNameAndNo16.Text
        m_objSettingData.PreparerCity16 = Me.txtPreparerCity16.Text
        m_objSettingData.PreparerZipCode16 = Me.txtPreparerZipCode16.Text
        m_objSettingData.PreparerState16 = IIf(Me.cmbPreparerState16.SelectedValue Is Nothing, "", Me.cmbPreparerState16.SelectedValue)
        ' Preparer 16 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature16.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature16.Image Is Nothing Then
                m_objSettingData.PreparerSignature16 = String.Empty
                m_objSettingData.PreparerSignatureReport16 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature16.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature16.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' File.Copy leaves the picked source file where it was. Only the copy in Employee
                ' Image is referenced by the stored paths.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature16.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature16 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport16 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature16 = String.Empty
            m_objSettingData.PreparerSignatureReport16 = String.Empty
        End If

        ' Preparer 17 fields, title first.
        m_objSettingData.PreparerPrintTitle17 = Me.txtPreparerPrintTitle17.Text
        ' Slot 17 text fields, copied as typed.
        m_objSettingData.PreparerPrintName17 = Me.txtPreparerPrintName17.Text
        m_objSettingData.PreparerPrintNameFirst17 = Me.txtPreparerPrintNameFirst17.Text
        m_objSettingData.PreparerStreetNameAndNo17 = Me.txtPreparerStreetNameAndNo17.Text
        m_objSettingData.PreparerCity17 = Me.txtPreparerCity17.Text
        m_objSettingData.PreparerZipCode17 = Me.txtPreparerZipCode17.Text
        m_objSettingData.PreparerState17 = IIf(Me.cmbPreparerState17.SelectedValue Is Nothing, "", Me.cmbPreparerState17.SelectedValue)
        ' Preparer 17 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature17.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature17.Image Is Nothing Then
                m_objSettingData.PreparerSignature17 = String.Empty
                m_objSettingData.PreparerSignatureReport17 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature17.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature17.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' Files copied by earlier slots in this run stay in the folder even if a later
                ' slot throws. The data object still holds the new paths for those earlier slots.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature17.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature17 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport17 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature17 = String.Empty
            m_objSettingData.PreparerSignatureReport17 = String.Empty
        End If

        ' Preparer 18 fields, title first.
        m_objSettingData.PreparerPrintTitle18 = Me.txtPreparerPrintTitle18.Text
        ' Slot 18 uses the same control naming pattern: txt or cmb, then the field name, then the
        ' slot number.
        m_objSettingData.PreparerPrintName18 = Me.txtPreparerPrintName18.Text
        m_objSettingData.PreparerPrintNameFirst18 = Me.txtPreparerPrintNameFirst18.Text
        m_objSettingData.PreparerStreetNameAndNo18 = Me.txtPreparerStreetNameAndNo18.Text
        m_objSettingData.PreparerCity18 = Me.txtPreparerCity18.Text
        m_objSettingData.PreparerZipCode18 = Me.txtPreparerZipCode18.Text
        m_objSettingData.PreparerState18 = IIf(Me.cmbPreparerState18.SelectedValue Is Nothing, "", Me.cmbPreparerState18.SelectedValue)
        ' Preparer 18 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature18.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature18.Image Is Nothing Then
                m_objSettingData.PreparerSignature18 = String.Empty
                m_objSettingData.PreparerSignatureReport18 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature18.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature18.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' A byte-identical picture under a different file name is not matched, because
                ' only the file with the same name is compared. It is copied under its own name.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature18.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature18 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport18 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature18 = String.Empty
            m_objSettingData.PreparerSignatureReport18 = String.Empty
        End If

        ' Preparer 19 fields, title first.
        m_objSettingData.PreparerPrintTitle19 = Me.txtPreparerPrintTitle19.Text
        ' Slot 19 text fields. The zip code here also reaches the property with no conversion in
        ' this method.
        m_objSettingData.PreparerPrintName19 = Me.txtPreparerPrintName19.Text
        m_objSettingData.PreparerPrintNameFirst19 = Me.txtPreparerPrintNameFirst19.Text
        m_objSettingData.PreparerStreetNameAndNo19 = Me.txtPreparerStreetNameAndNo19.Text
        m_objSettingData.PreparerCity19 = Me.txtPreparerCity19.Text
        m_objSettingData.PreparerZipCode19 = Me.txtPreparerZipCode19.Text
        m_objSettingData.PreparerState19 = IIf(Me.cmbPreparerState19.SelectedValue Is Nothing, "", Me.cmbPreparerState19.SelectedValue)
        ' Preparer 19 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature19.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature19.Image Is Nothing Then
                m_objSettingData.PreparerSignature19 = String.Empty
                m_objSettingData.PreparerSignatureReport19 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature19.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature19.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' When only the plain-name file exists and its content differs, the suffixed copy
                ' is written. The plain-name file is never overwritten by this path.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature19.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature19 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport19 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature19 = String.Empty
            m_objSettingData.PreparerSignatureReport19 = String.Empty
        End If

        ' Preparer 20 fields, title first.
        m_objSettingData.PreparerPrintTitle20 = Me.txtPreparerPrintTitle20.Text
        ' Slot 20 title and text fields, stored untrimmed.
        m_objSettingData.PreparerPrintName20 = Me.txtPreparerPrintName20.Text
        m_objSettingData.PreparerPrintNameFirst20 = Me.txtPreparerPrintNameFirst20.Text
        m_objSettingData.PreparerStreetNameAndNo20 = Me.txtPreparerStreetNameAndNo20.Text
        m_objSettingData.PreparerCity20 = Me.txtPreparerCity20.Text
        m_objSettingData.PreparerZipCode20 = Me.txtPreparerZipCode20.Text
        m_objSettingData.PreparerState20 = IIf(Me.cmbPreparerState20.SelectedValue Is Nothing, "", Me.cmbPreparerState20.SelectedValue)
        ' Preparer 20 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature20.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature20.Image Is Nothing Then
                m_objSettingData.PreparerSignature20 = String.Empty
                m_objSettingData.PreparerSignatureReport20 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature20.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature20.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' Because the existence check and the copy use the final path, a suffixed name
                ' always leads to a copy. A GUID-based name is not expected to exist already.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature20.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature20 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport20 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature20 = String.Empty
            m_objSettingData.PreparerSignatureReport20 = String.Empty
        End If

        ' Preparer 21 fields, title first.
        m_objSettingData.PreparerPrintTitle21 = Me.txtPreparerPrintTitle21.Text
        ' Slot 21 fields. The digit 21 must match across the text boxes, the state combo and the
        ' picture box of this slot.
        m_objSettingData.PreparerPrintName21 = Me.txtPreparerPrintName21.Text
        m_objSettingData.PreparerPrintNameFirst21 = Me.txtPreparerPrintNameFirst21.Text
        m_objSettingData.PreparerStreetNameAndNo21 = Me.txtPreparerStreetNameAndNo21.Text
        m_objSettingData.PreparerCity21 = Me.txtPreparerCity21.Text
        m_objSettingData.PreparerZipCode21 = Me.txtPreparerZipCode21.Text
        m_objSettingData.PreparerState21 = IIf(Me.cmbPreparerState21.SelectedValue Is Nothing, "", Me.cmbPreparerState21.SelectedValue)
        ' Preparer 21 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature21.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature21.Image Is Nothing Then
                m_objSettingData.PreparerSignature21 = String.Empty
                m_objSettingData.PreparerSignatureReport21 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature21.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature21.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' The copy is the only write this method makes to disk for the slot. Everything
                ' else here only sets properties on the data objects.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature21.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature21 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport21 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature21 = String.Empty
            m_objSettingData.PreparerSignatureReport21 = String.Empty
        End If

        ' Preparer 22 fields, title first.
        m_objSettingData.PreparerPrintTitle22 = Me.txtPreparerPrintTitle22.Text
        ' Slot 22 fields, title first.
        m_objSettingData.PreparerPrintName22 = Me.txtPreparerPrintName22.Text
        m_objSettingData.PreparerPrintNameFirst22 = Me.txtPreparerPrintNameFirst22.Text
        m_objSettingData.PreparerStreetNameAndNo22 = Me.txtPreparerStreetNameAndNo22.Text
        m_objSettingData.PreparerCity22 = Me.txtPreparerCity22.Text
        m_objSettingData.PreparerZipCode22 = Me.txtPreparerZipCode22.Text
        m_objSettingData.PreparerState22 = IIf(Me.cmbPreparerState22.SelectedValue Is Nothing, "", Me.cmbPreparerState22.SelectedValue)
        ' Preparer 22 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature22.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature22.Image Is Nothing Then
                m_objSettingData.PreparerSignature22 = String.Empty
                m_objSettingData.PreparerSignatureReport22 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature22.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature22.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' As in the other slots, the source is ImageLocation rather than strTemp, so
                ' surrounding spaces in the location are not removed for the copy.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature22.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature22 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport22 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature22 = String.Empty
            m_objSettingData.PreparerSignatureReport22 = String.Empty
        End If

        ' Preparer 23 fields, title first.
        m_objSettingData.PreparerPrintTitle23 = Me.txtPreparerPrintTitle23.Text
        ' Slot 23 title and text fields, stored untrimmed.
        m_objSettingData.PreparerPrintName23 = Me.txtPreparerPrintName23.Text
        m_objSettingData.PreparerPrintNameFirst23 = Me.txtPreparerPrintNameFirst23.Text
        m_objSettingData.PreparerStreetNameAndNo23 = Me.txtPreparerStreetNameAndNo23.Text
        m_objSettingData.PreparerCity23 = Me.txtPreparerCity23.Text
        m_objSettingData.PreparerZipCode23 = Me.txtPreparerZipCode23.Text
        m_objSettingData.PreparerState23 = IIf(Me.cmbPreparerState23.SelectedValue Is Nothing, "", Me.cmbPreparerState23.SelectedValue)
        ' Preparer 23 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature23.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature23.Image Is Nothing Then
                m_objSettingData.PreparerSignature23 = String.Empty
                m_objSettingData.PreparerSignatureReport23 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature23.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature23.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' When the slot picks the file that already sits in Employee Image under this
                ' name, the helper compares the file with itself, finds it identical and keeps the
                ' name, so nothing is copied.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature23.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature23 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport23 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature23 = String.Empty
            m_objSettingData.PreparerSignatureReport23 = String.Empty
        End If

        ' Preparer 24 fields, title first.
        m_objSettingData.PreparerPrintTitle24 = Me.txtPreparerPrintTitle24.Text
        ' Slot 24 fields. A slot left completely empty still has its state set to an empty string
        ' through the IIf guard.
        m_objSettingData.PreparerPrintName24 = Me.txtPreparerPrintName24.Text
        m_objSettingData.PreparerPrintNameFirst24 = Me.txtPreparerPrintNameFirst24.Text
        m_objSettingData.PreparerStreetNameAndNo24 = Me.txtPreparerStreetNameAndNo24.Text
        m_objSettingData.PreparerCity24 = Me.txtPreparerCity24.Text
        m_objSettingData.PreparerZipCode24 = Me.txtPreparerZipCode24.Text
        m_objSettingData.PreparerState24 = IIf(Me.cmbPreparerState24.SelectedValue Is Nothing, "", Me.cmbPreparerState24.SelectedValue)
        ' Preparer 24 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature24.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature24.Image Is Nothing Then
                m_objSettingData.PreparerSignature24 = String.Empty
                m_objSettingData.PreparerSignatureReport24 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature24.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature24.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' The copied file keeps its original extension, or the extension the helper kept
                ' after the suffix, so the stored path shows the same image type as the source.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    IO.File.Copy(Me.imgPreparerSignature24.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature24 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport24 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature24 = String.Empty
            m_objSettingData.PreparerSignatureReport24 = String.Empty
        End If

        ' Preparer 25, the last slot on this screen, title first. Adding a slot means a new
        ' control set and a new property set, plus another copy of this block.
        m_objSettingData.PreparerPrintTitle25 = Me.txtPreparerPrintTitle25.Text
        ' After this slot, only the employer block and the parameter section remain.
        m_objSettingData.PreparerPrintName25 = Me.txtPreparerPrintName25.Text
        m_objSettingData.PreparerPrintNameFirst25 = Me.txtPreparerPrintNameFirst25.Text
        m_objSettingData.PreparerStreetNameAndNo25 = Me.txtPreparerStreetNameAndNo25.Text
        m_objSettingData.PreparerCity25 = Me.txtPreparerCity25.Text
        m_objSettingData.PreparerZipCode25 = Me.txtPreparerZipCode25.Text
        m_objSettingData.PreparerState25 = IIf(Me.cmbPreparerState25.SelectedValue Is Nothing, "", Me.cmbPreparerState25.SelectedValue)
        ' Preparer 25 signature: same copy and path rules as preparer 1.
        If Me.imgPreparerSignature25.ImageLocation <> "" Then
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            If Me.imgPreparerSignature25.Image Is Nothing Then
                m_objSettingData.PreparerSignature25 = String.Empty
                m_objSettingData.PreparerSignatureReport25 = String.Empty
            Else
                Dim strTemp As String = Me.imgPreparerSignature25.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgPreparerSignature25.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    ' A copy failure here leaves preparers 1 to 24 and the text of slot 25 already
                    ' assigned, but not slot 25's signature, the employer or the parameters.
                    IO.File.Copy(Me.imgPreparerSignature25.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.PreparerSignature25 = strDestinationFileRelativePath
                m_objSettingData.PreparerSignatureReport25 = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            m_objSettingData.PreparerSignature25 = String.Empty
            m_objSettingData.PreparerSignatureReport25 = String.Empty
        End If

        ' Employer details, stored as typed without trimming.
        m_objSettingData.EmployerPrintName = Me.txtEmployerPrintName.Text
        ' Employer names are copied untrimmed, the same as the preparer names.
        m_objSettingData.EmployerPrintNameFirst = Me.txtEmployerPrintNameFirst.Text
        ' The text box is named txtEmployerStreetNameNo, not txtEmployerStreetNameAndNo like the
        ' preparer boxes.
        m_objSettingData.EmployerStreetNameAndNo = Me.txtEmployerStreetNameNo.Text
        m_objSettingData.EmployerCity = Me.txtEmployerCity.Text
        m_objSettingData.EmployerZipCode = Me.txtEmployerZipCode.Text
        ' Unlike the preparer states, there is no IIf guard here. An empty selection is passed on
        ' as Nothing instead of an empty string.
        m_objSettingData.EmployerState = Me.cmbEmployerState.SelectedValue
        ' The raw location assigned here is replaced in every branch of the employer signature
        ' code below. It stays only if that code throws before its own assignment.
        m_objSettingData.EmployerSignature = Me.imgEmployerSignature.ImageLocation
        m_objSettingData.EmployerPrintTitle = Me.txtEmployerPrintTitle.Text
        m_objSettingData.EmployerOfficeCode = Me.txtEmployerOfficeCode.Text
        m_objSettingData.EmployerIdentificationNumber = Me.txtEmployerIdentificationNumber.Text
        ' The business name box is txtEmployerBusinessName, and its value goes to
        ' EmployerBusinessOrganizationName.
        m_objSettingData.EmployerBusinessOrganizationName = Me.txtEmployerBusinessName.Text
        ' The employer signature goes into the same Employee Image folder as the preparer
        ' signatures. A preparer file with the same name is therefore reused rather than copied.
        If Me.imgEmployerSignature.ImageLocation <> "" Then
            ' The employer block builds StartPath and the base path the same way as the preparer
            ' blocks, so its file lands in the same Employee Image folder.
            Dim StartPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
            ' As for preparers, a location with no loaded image clears both employer paths and
            ' copies nothing.
            If Me.imgEmployerSignature.Image Is Nothing Then
                m_objSettingData.EmployerSignature = String.Empty
                m_objSettingData.EmployerSignatureReport = String.Empty
            Else
                Dim strTemp As String = Me.imgEmployerSignature.ImageLocation.Trim
                Dim X As Integer = strTemp.LastIndexOfAny("\/".ToCharArray())
                Dim Y As Integer = strTemp.Length
                Dim strFileName = strTemp.Substring(X + 1, Y - X - 1)
                ' Same file name rule as the preparer blocks: everything after the last backslash or slash.
                ' "D:\Scans\boss.png" gives "Employee Image\boss.png".
                Dim strDestinationFileRelativePath As String = "Employee Image\" + strFileName
                Dim strBasePath As String = StartPath.Replace("file:\", "").Replace("file:", "")
                ' Here too a base path with neither a drive colon nor a leading "/" gets the "\\"
                ' prefix.
                If strBasePath.Contains(":") = False And Not strBasePath.StartsWith("/") Then strBasePath = "\\" + strBasePath
                Dim strDestinationFileFullPath As String = strBasePath & "\" & strDestinationFileRelativePath
                ' As with the preparers, an existing file of the same name with other content is
                ' kept and the new source is copied under a unique name.
                strDestinationFileRelativePath = "Employee Image\" + p_SignatureFileName(Me.imgEmployerSignature.ImageLocation, strDestinationFileFullPath, strFileName)
                strDestinationFileFullPath = strBasePath & "\" & strDestinationFileRelativePath
                ' A plain-name file already in the folder is reused only when its content matches.
                ' If the employer picks the same file as a preparer, the file written for that
                ' preparer earlier in this call is reused, and both store the same relative path.
                If IO.File.Exists(strDestinationFileFullPath) = False Then
                    ' By this point all 25 preparer slots have been assigned. A failure here
                    ' leaves only the employer signature fields, the employer report flag and the
                    ' parameters unset.
                    IO.File.Copy(Me.imgEmployerSignature.ImageLocation, strDestinationFileFullPath, True)
                End If
                m_objSettingData.EmployerSignature = strDestinationFileRelativePath
                ' The report path keeps the "file:\" prefix from StartPath, just like the preparer
                ' report paths.
                m_objSettingData.EmployerSignatureReport = StartPath & "\" & strDestinationFileRelativePath
            End If
        Else
            ' Both employer paths are cleared when no image location is set. A Nothing location
            ' counts as empty here too.
            m_objSettingData.EmployerSignature = String.Empty
            ' As with the preparers, clearing the employer paths removes no file from the folder.
            m_objSettingData.EmployerSignatureReport = String.Empty
        End If

        ' This is stored separately from PreparerUseInReport, so the preparer and the employer can
        ' each be included or left out of reports on their own.
        m_objSettingData.EmployerUseInReport = chkEmployerUseInReport.Checked

        '=========================================== PARAMETER FORM BADGE ENTRY
        m_objSettingParameterData.bolUseSession = chkUseSession.Checked
        ' A blank box stores 0. Any other text is converted on assignment, so text that is not a
        ' number throws and stops the rest of this section from being assigned.
        m_objSettingParameterData.intSessionLimit = IIf(Me.txtSessionLimit.Text.Trim = String.Empty, 0, Me.txtSessionLimit.Text)
        ' The server directories are trimmed. An empty box is stored as an empty string.
        m_objSettingParameterData.strDirectoryOnServer = Me.txtDirectoryOnServer.Text.Trim
        ' The main and archive server directories are each trimmed and stored without comparing
        ' them, so both may hold the same folder.
        m_objSettingParameterData.strDirectoryArchieveOnServer = Me.txtDirectoryArchieveOnServer.Text.Trim
        ' The numbered string slots carry unrelated settings by position only. strParam1 holds the
        ' questionnaire report title, so moving a value to another slot changes where it is saved.
        m_objSettingParameterData.strParam1 = Me.txtReportQuestionaireTitle.Text.Trim
        ' The check box flags in this section are copied as their current Checked state, with no
        ' defaults applied.
        m_objSettingParameterData.bolBadgeTabLast = Me.chkBadgeTabLast.Checked
        m_objSettingParameterData.bolShowDataFromAllCompany = Me.chkShowDataFromAllCompany.Checked
        m_objSettingParameterData.bolDefaultTranslator = Me.chkDefaultTranslator.Checked
        m_objSettingParameterData.bolNaForSection3 = Me.chkNaForSection3.Checked
        ' The printer names are stored as trimmed text. Nothing here checks them against the
        ' printers installed on the machine.
        m_objSettingParameterData.strPrinterBadge = Me.txtPrinterBadge.Text.Trim
        m_objSettingParameterData.strPrinterDocument = Me.txtPrinterDocument.Text.Trim
        ' strParam2 holds the default Famous file name and strParam3 the default working state,
        ' both trimmed.
        m_objSettingParameterData.strParam2 = Me.txtDefaultFamousFilename.Text.Trim
        ' The default working state comes from a free-text box, not from a state combo as for the
        ' preparers, so any trimmed text is accepted.
        m_objSettingParameterData.strParam3 = Me.txtDefaultWorkingState.Text.Trim
        ' The crew export flag is kept in a string slot as "1" or "0", never as True or False.
        If Me.chkExportCrew.Checked Then m_objSettingParameterData.strParam4 = "1" Else m_objSettingParameterData.strParam4 = "0"
        ' Padding uses the same "1"/"0" string form in strParam5.
        If Me.chkUsePadding.Checked Then m_objSettingParameterData.strParam5 = "1" Else m_objSettingParameterData.strParam5 = "0"
        ' The remaining options are plain checkbox states copied one to one. None of them depend
        ' on each other at this point, even where two could both be ticked, such as the Section 3
        ' N/A and blank options.
        m_objSettingParameterData.bolHidePrintMultiBadge = Me.chkHidePrintMultiBadge.Checked
        ' From here to the end, each line copies one check box into one flag, so the order of
        ' these lines does not matter.
        m_objSettingParameterData.bolEmployeeNoOnForms = Me.chkEmployeeNoOnForms.Checked
        m_objSettingParameterData.bolDontAutoCreateMrg = Me.chkDontAutoCreateMrg.Checked
        m_objSettingParameterData.bolCreateMrgOnSave = Me.chkCreateMrgOnSave.Checked
        m_objSettingParameterData.bolInactiveSSNValidation = Me.chkInactiveSSNValidation.Checked
        m_objSettingParameterData.bolNotUseNAForSection2 = Me.chkNotUseNAForSection2.Checked
        m_objSettingParameterData.bolInactiveMaritalStatusValidation = Me.chkInactiveMaritalStatusValidation.Checked
        ' chkBlankForSection3 feeds bolUseBlankForSection3; the control name and the property name
        ' differ.
        m_objSettingParameterData.bolUseBlankForSection3 = Me.chkBlankForSection3.Checked
        m_objSettingParameterData.bolUseFarm = Me.chkUseFarm.Checked
        m_objSettingParameterData.bolRemoveStateCode = Me.chkRemoveStateCode.Checked
        m_objSettingParameterData.bolSupervisor = Me.chkSupervisor.Checked
        m_objSettingParameterData.bolTempWorker = Me.chkTempWorker.Checked
        m_objSettingParameterData.bolDisableEnglishPacket = Me.chkDisableEnglishPacket.Checked
        m_objSettingParameterData.bolDisableSpanishPacket = Me.chkDisableSpanishPacket.Checked
        ' The N/A options for sections 1 and 2 are separate flags. Setting one leaves the other
        ' unchanged.
        m_objSettingParameterData.bolNotUseNAForSection1 = Me.chkNotUseNAForSection1.Checked
        ' The default-preparer flag is stored without reference to which preparer slots are
        ' filled.
        m_objSettingParameterData.bolUsePreparerAsDefault = Me.chkUsePreparerAsDefault.Checked
        ' These last two lack the Me prefix used above. They refer to the same form controls.
        m_objSettingParameterData.bolBlankOnSection1No3 = chkBlankOnSection1No3.Checked
        ' This is the last assignment. Reaching it means every file copy and the session limit
        ' conversion above succeeded.
        m_objSettingParameterData.bolBlankOnSection1No1No2 = chkBlankOnSection1No1No2.Checked
    End Sub

    ''' <summary>
    ''' The file name under which a picked signature is copied: its own name, or, when a file with
    ''' other content already has that name, the name with a unique suffix.
    ''' </summary>
    Private Function p_SignatureFileName(ByVal strSource As String, ByVal strDestination As String, ByVal strFileName As String) As String
        ' AndAlso stops at the first False, so file contents are compared only when both files
        ' exist. If the destination is missing, or the source is missing, the plain name is
        ' returned. If both exist with equal bytes, the plain name is also returned and the caller
        ' skips the copy. Only when both exist and differ is a suffix added.
        If IO.File.Exists(strDestination) AndAlso IO.File.Exists(strSource) AndAlso Not p_SameFileContent(strSource, strDestination) Then
            ' "N" formats the GUID as 32 hex digits with no hyphens or braces. "sig.png" becomes
            ' "sig_" plus those digits plus ".png"; "a.b.png" keeps "a.b" before the suffix, and a
            ' name with no extension just gets "_" and the digits appended.
            Return IO.Path.GetFileNameWithoutExtension(strFileName) + "_" + Guid.NewGuid().ToString("N") + IO.Path.GetExtension(strFileName)
        End If
        ' Only a bare file name is returned, never a path. Each caller puts "Employee Image\" in
        ' front of it.
        Return strFileName
    End Function

    ''' <summary>
    ''' Both files are read completely into memory before comparing, and any read error propagates
    ''' to the caller. Passing the same path twice returns True.
    ''' </summary>
    Private Function p_SameFileContent(ByVal strPath1 As String, ByVal strPath2 As String) As Boolean
        Dim arrBytes1 As Byte() = IO.File.ReadAllBytes(strPath1)
        Dim arrBytes2 As Byte() = IO.File.ReadAllBytes(strPath2)
        ' Files of different size are told apart without the loop; for example, 1200 bytes against
        ' 1180 bytes returns False at once.
        If arrBytes1.Length <> arrBytes2.Length Then Return False
        ' For two empty files the range is 0 To -1, so the loop does not run and True is returned.
        For i As Integer = 0 To arrBytes1.Length - 1
            ' The loop stops at the first byte that differs.
            If arrBytes1(i) <> arrBytes2(i) Then Return False
        Next
        ' Reached only when the lengths match and every byte matched.
        Return True
    End Function

#End Region

End Class
