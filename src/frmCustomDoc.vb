' Shows a list of document items for one employee badge, collects an answer for each item, pages
' through them and stores the answers in a local SQL Server CE database. LoadBadgeInfo fills ten
' parallel lists, one entry per item, from DocDetails. It then takes values from the badge's
' stored answers or, when there are none, from presets, which GetLinkValue can supply from
' overrides or the Employees row. LoadCurrentPage builds the controls for one page in panel2, and
' SavePageInfo copies what was entered back into DocValue before the page is cleared.
' SaveBadgeInfo then replaces every stored answer for the badge. FirstList, CurrentPage and
' TopItem are the shared paging state that all of these methods read and update.
Imports System.Data.SqlServerCe
Imports GARVOVAN_General.ConfigurationConstant
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Math

Public Class frmCustomDoc
    ''' <summary>
    ''' Y position in panel2 where the next row goes; each page render resets it to 20, and each
    ''' drawn row moves it down by that row's height.
    ''' </summary>
    Private CurrentTop As Integer
    Private MadeChanges As Integer
    ''' <summary>
    ''' Badge whose answers are read and written, and whose Employees row supplies linked values; it
    ''' is read during Load, so it must be assigned before the form is shown.
    ''' </summary>
    Public StartBadgeID As String
    ''' <summary>
    ''' When this is -1, SaveBadgeInfo writes nothing and returns 0.
    ''' </summary>
    Public HoldRowID As Integer
    ''' <summary>
    ''' Index of the item after the last one drawn; LoadCurrentPage sets it to the page start and
    ''' increments it for each row, so afterwards it is the exclusive end used by SavePageInfo and
    ''' btnPageDown_Click.
    ''' </summary>
    Private TopItem As Integer
    ''' <summary>
    ''' Start index of each page visited so far, so FirstList(p) is the first item on page p; entry
    ''' 0 is 0 after every LoadBadgeInfo, and later entries are appended on first visit, so going
    ''' back reuses the recorded starts.
    ''' </summary>
    Private FirstList As List(Of Integer)
    Private CurrentPage As Integer
    Private objSetup As MsSetup.Setup = New MsSetup.Setup
    Private objSetupData As MsSetup.SetupData = New MsSetup.SetupData()
    Private CurrentLanguage As Language
    ''' <summary>
    ''' DocTextEn through DocNewPage are parallel lists where index i describes one item; every
    ''' reorder has to move all ten together, as the sort in LoadBadgeInfo does.
    ''' </summary>
    Private DocTextEn As List(Of String)
    Private DocTextSp As List(Of String)
    ''' <summary>
    ''' Type codes as the code treats them: 0 text answer, 1 or 2 checkbox, 3 caption only, 4 date,
    ''' 5 signature.
    ''' </summary>
    Private DocType As List(Of Integer)
    Private DocCode As List(Of String)
    Private DocValue As List(Of String)
    Private DocLink As List(Of String)
    Private DocOrder As List(Of String)
    ''' <summary>
    ''' Caption styling in the form "alignment,size,style", read by LoadCurrentPage.
    ''' </summary>
    Private DocField As List(Of String)
    Private DocList As List(Of String)
    ''' <summary>
    ''' Filled from the DocCode column and read by LoadCurrentPage as a "force,language" page-break
    ''' rule.
    ''' </summary>
    Private DocNewPage As List(Of String)
    ''' <summary>
    ''' Entries of the form "name;value", searched by GetLinkValue before it looks at the Employees
    ''' row.
    ''' </summary>
    Public OverrideLinkList As List(Of String) = New List(Of String)

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub frmEmployee_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitData()
    End Sub

    ''' <summary>
    ''' Setup field str3 equal to "2" selects Spanish and anything else selects English; only the
    ''' button that switches to the other language is shown. LoadOverrideList has to run before
    ''' LoadBadgeInfo, because presets call GetLinkValue, which reads the override list.
    ''' </summary>
    Private Sub InitData()
        objSetupData = objSetup.getDatByID()
        If objSetupData.str3 = "2" Then
            CurrentLanguage = Language.SPANISH
            btnLanguageEspanol.Visible = False
            btnLanguageEnglish.Visible = True
        Else
            CurrentLanguage = Language.ENGLISH
            btnLanguageEspanol.Visible = True
            btnLanguageEnglish.Visible = False
        End If

        Me.WindowState = FormWindowState.Maximized
        TopItem = 0
        LoadOverrideList()
        LoadBadgeInfo()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only a button whose text is "english", in any case, selects English. LoadBadgeInfo then
    ''' reloads all values from the database and resets paging to page 0, so edits not yet saved are
    ''' replaced by stored values. After that reset SavePageInfo spans items 0 to -1, so it copies
    ''' nothing.
    ''' </summary>
    Private Sub btnLanguage_Click(sender As Object, e As EventArgs) Handles btnLanguageEspanol.Click, btnLanguageEnglish.Click
        TopItem = 0
        Dim btnLanguage As DevExpress.XtraEditors.SimpleButton = sender

        If btnLanguage.Text.ToLower = "english" Then
            CurrentLanguage = Language.ENGLISH
        Else
            CurrentLanguage = Language.SPANISH
        End If

        ' Which button is visible also tells LoadCurrentPage which language is shown when it
        ' applies language-specific page breaks.
        If CurrentLanguage = Language.ENGLISH Then
            btnLanguageEspanol.Visible = True
            btnLanguageEnglish.Visible = False
        Else
            btnLanguageEspanol.Visible = False
            btnLanguageEnglish.Visible = True
        End If

        LoadBadgeInfo()
        SavePageInfo()
        LoadCurrentPage()
    End Sub

    ''' <summary>
    ''' Rebuilds the override list from the first two columns of each row, trimmed and joined with
    ''' ";".
    ''' </summary>
    Private Sub LoadOverrideList()
        Dim dtOverride As DataTable = objSetup.GetOverrideList()

        OverrideLinkList.Clear()

        Dim strOverride As String = String.Empty

        For Each dr As DataRow In dtOverride.Rows
            strOverride = dr(0).ToString.Trim() + ";" + dr(1).ToString.Trim
            OverrideLinkList.Add(strOverride)
        Next
    End Sub
    ''' <summary>
    ''' Attached to each text answer's Enter event; it calls WinFunction.StartKeyboard with 0 every
    ''' time such a box gains focus.
    ''' </summary>
    Private Sub txtEntered(ByVal sender As Object, ByVal e As System.EventArgs)
        WinFunction.StartKeyboard(0)
    End Sub

    ''' <summary>
    ''' Toggles an image-button checkbox. Its Tag holds the state as the Integer 0 or 1, and
    ''' SavePageInfo later turns that into "0" or "1".
    ''' </summary>
    Private Sub Answer_ChangedCheckbox(sender As Object, e As EventArgs)
        MadeChanges = 1
        If sender.GetType = GetType(System.Windows.Forms.Button) Then
            Dim btnClick As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)
            Dim oldImage As System.Drawing.Image = btnClick.Image
            If btnClick.Tag.Equals(0) Then
                btnClick.Image = System.Drawing.Bitmap.FromFile("checked_checkbox.png")
                btnClick.Tag = 1
            Else
                btnClick.Tag = 0
                btnClick.Image = System.Drawing.Bitmap.FromFile("unchecked_checkbox.png")
            End If
            ' Each toggle loads a new bitmap from file, so the replaced one is disposed here
            ' instead of being left to the garbage collector.
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds all lists and paging state, loads item definitions, fills values and sorts. Returns
    ''' 0 on success or -1 on any exception. Either way it enables timer1, and the first page is
    ''' drawn on its next tick.
    ''' </summary>
    Private Function LoadBadgeInfo() As Integer
        LoadBadgeInfo = 0

        Dim ibase As Integer
        Dim Temp As Integer = 1
        Dim cnn As SqlCeConnection = Nothing
        Dim SwapRec(9) As String
        DocTextEn = New List(Of String)
        DocTextSp = New List(Of String)
        DocType = New List(Of Integer)
        DocValue = New List(Of String)
        DocCode = New List(Of String)
        DocLink = New List(Of String)
        DocOrder = New List(Of String)
        DocField = New List(Of String)
        DocList = New List(Of String)
        DocNewPage = New List(Of String)
        FirstList = New List(Of Integer)
        ' Page 0 with FirstList = [0] makes the first render start at item 0.
        CurrentPage = 0
        FirstList.Add(0)

        Try
            ' Clearing through DisposeFirstPanelControl also releases the fonts and images created
            ' for the old rows.
            While panel2.Controls.Count > 0
                DisposeFirstPanelControl()
            End While

            cnn = New SqlCeConnection(Setting.strConnection)
            cnn.Open()

            Dim uCommand As SqlCeCommand = cnn.CreateCommand
            uCommand.CommandText = "SELECT * FROM DocDetails ORDER BY ItemOrder;"
            uCommand.Parameters.Clear()

            Dim uDataReader As SqlCeDataReader = uCommand.ExecuteReader()
            If Not uDataReader Is Nothing Then
                While uDataReader.Read()
                    ' Only the first row for each trimmed ItemCode is kept, because answers are
                    ' matched to items by code and each code must map to exactly one index.
                    If DocCode.IndexOf(uDataReader("ItemCode").ToString().Trim()) >= 0 Then Continue While

                    DocOrder.Add(uDataReader("ItemOrder").ToString().Trim())
                    DocTextEn.Add(uDataReader("ItemTextEn").ToString())
                    DocTextSp.Add(uDataReader("ItemTextSp").ToString())
                    DocType.Add(uDataReader("ItemType"))
                    DocCode.Add(uDataReader("ItemCode").ToString().Trim())
                    DocLink.Add(uDataReader("DocLink").ToString().Trim())
                    DocList.Add(uDataReader("ListID").ToString().Trim())
                    DocField.Add(uDataReader("DocField").ToString().Trim())
                    DocNewPage.Add(uDataReader("DocCode").ToString().Trim())
                    ' An empty placeholder keeps DocValue the same length as the other lists until
                    ' answers or presets fill it.
                    DocValue.Add("")
                End While
                uDataReader.Close()
            End If

            'Read answers and fill values
            uCommand.CommandText = "SELECT COUNT(*) FROM EmpDocAnswers WHERE BadgeID=@pID"
            uCommand.Parameters.Clear()
            uCommand.Parameters.AddWithValue("@pID", StartBadgeID)
            Dim recCount As Int16 = Convert.ToInt16(uCommand.ExecuteScalar)

            ' If the badge has any stored answer, only items that have one get a value and the
            ' rest stay ""; answers whose ItemCode is not in DocDetails are skipped.
            If recCount > 0 Then
                ibase = 0
                uCommand.CommandText = "SELECT * FROM EmpDocAnswers WHERE BadgeID=@pID"
                uCommand.Parameters.Clear()
                uCommand.Parameters.AddWithValue("@pID", StartBadgeID)
                uDataReader = uCommand.ExecuteReader()

                While uDataReader.Read
                    ibase = DocCode.IndexOf(uDataReader("ItemCode").ToString().Trim())
                    If ibase >= 0 Then
                        DocValue(ibase) = uDataReader("Answer").ToString().Trim
                    End If
                End While
                uDataReader.Close()
            Else
                'Preset values
                uCommand.CommandText = "SELECT * FROM DocDetails ORDER BY ItemOrder;"
                uDataReader = uCommand.ExecuteReader()
                If Not uDataReader Is Nothing Then
                    ibase = 0
                    While uDataReader.Read()
                        ibase = DocCode.IndexOf(uDataReader("ItemCode").ToString.Trim())
                        If ibase >= 0 Then
                            DocValue(ibase) = ""
                            If uDataReader("ItemType").ToString.Trim() = 4 Then DocValue(ibase) = "mm/dd/yyyy"
                            If uDataReader("ItemType").ToString.Trim() = 0 Then
                                If Not uDataReader("DocLink").ToString.Trim() = "" Then
                                    DocValue(ibase) = GetLinkValue(uDataReader("DocLink"))
                                End If
                            End If

                            If uDataReader("ItemType").ToString.Trim() = 1 Or uDataReader("ItemType").ToString.Trim() = 2 Then
                                DocValue(ibase) = uDataReader("DocLink").ToString()
                            End If
                        End If
                    End While
                    uDataReader.Close()
                End If
            End If

            ' The sort below touches only the in-memory lists, so the connection is closed first.
            cnn.Close()
            ''Sort by DocOrder
            If DocValue.Count > 0 Then
                For ibase = 0 To DocOrder.Count - 2
                    For Temp = 0 To DocOrder.Count - 2
                        If Integer.Parse(DocOrder(Temp)) > Integer.Parse(DocOrder(Temp + 1)) Then
                            'We found a item we need to swap
                            SwapRec(0) = DocCode(Temp)
                            SwapRec(1) = DocTextSp(Temp)
                            SwapRec(2) = DocTextEn(Temp)
                            SwapRec(3) = DocLink(Temp)
                            SwapRec(4) = DocValue(Temp)
                            SwapRec(5) = DocOrder(Temp)
                            SwapRec(6) = DocType(Temp).ToString()
                            SwapRec(7) = DocField(Temp)
                            SwapRec(8) = DocList(Temp)
                            SwapRec(9) = DocNewPage(Temp)

                            'Swap the SortList
                            DocCode(Temp) = DocCode(Temp + 1)
                            DocTextSp(Temp) = DocTextSp(Temp + 1)
                            DocTextEn(Temp) = DocTextEn(Temp + 1)
                            DocLink(Temp) = DocLink(Temp + 1)
                            DocValue(Temp) = DocValue(Temp + 1)
                            DocOrder(Temp) = DocOrder(Temp + 1)
                            DocType(Temp) = DocType(Temp + 1)
                            DocField(Temp) = DocField(Temp + 1)
                            DocList(Temp) = DocList(Temp + 1)
                            DocNewPage(Temp) = DocNewPage(Temp + 1)

                            DocCode(Temp + 1) = SwapRec(0)
                            DocTextSp(Temp + 1) = SwapRec(1)
                            DocTextEn(Temp + 1) = SwapRec(2)
                            DocLink(Temp + 1) = SwapRec(3)
                            DocValue(Temp + 1) = SwapRec(4)
                            DocOrder(Temp + 1) = SwapRec(5)
                            DocType(Temp + 1) = Integer.Parse(SwapRec(6))
                            DocField(Temp + 1) = SwapRec(7)
                            DocList(Temp + 1) = SwapRec(8)
                            DocNewPage(Temp + 1) = SwapRec(9)

                        End If
                    Next
                Next
            End If
        Catch ex As Exception
            ' On failure the lists keep whatever was loaded before the exception.
            If Not cnn Is Nothing Then If cnn.State = ConnectionState.Open Then cnn.Close()
            LoadBadgeInfo = -1
        End Try

        ' timer1_Tick disables the timer before drawing, so each load draws the page once.
        timer1.Enabled = True
    End Function

    ''' <summary>
    ''' Returns the first override entry for the name if there is one. Otherwise it reads the
    ''' Employees row for StartBadgeID, with Nothing sent as an empty string. Names are matched
    ''' trimmed and case-insensitively, and composite names build strings: FULLADDRESS gives
    ''' "Address AptNo City, State Zip". Any other name is used directly as a column name. The
    ''' result is "" when there is no row, the column is missing or any database error occurs.
    ''' </summary>
    Private Function GetLinkValue(LinkName As String) As String
        GetLinkValue = ""
        Dim cnn As SqlCeConnection = Nothing
        Dim Temp As Integer

        For Temp = 0 To OverrideLinkList.Count - 1
            ' The first entry that starts with the trimmed name followed by ";" wins, and the match is
            ' case-sensitive. The value is the entry with every ";" and every copy of the name
            ' removed, e.g. "CITY;Salinas" for CITY gives "Salinas".
            If OverrideLinkList(Temp).IndexOf(LinkName.Trim() & ";") = 0 Then
                'We found it
                Return OverrideLinkList(Temp).Replace(";", "").Replace(LinkName.Trim, "").Trim
            End If
        Next

        Try
            'Default value in not in the profile.  We have it from the below
            cnn = New SqlCeConnection(Setting.strConnection)
            cnn.Open()

            Dim uCommand As SqlCeCommand = cnn.CreateCommand
            uCommand.CommandText = "SELECT RowID, * FROM Employees WHERE BadgeID=@pID;"
            uCommand.Parameters.AddWithValue("@pID", If(StartBadgeID, String.Empty))
            Dim uDataReader As SqlCeDataReader = uCommand.ExecuteReader()

            If Not uDataReader Is Nothing Then
                If uDataReader.Read Then

                    If LinkName.ToUpper.Trim = "FIRSTNAME" Then
                        GetLinkValue = uDataReader("FirstName").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "LASTNAME" Then
                        GetLinkValue = uDataReader("LastName").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "MIDDLENAME" Then
                        GetLinkValue = uDataReader("MiddleName").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "FULLNAME" Then
                        ' The parts are joined with single spaces even when MiddleName is empty,
                        ' which leaves two spaces between first and last name.
                        GetLinkValue = uDataReader("FirstName").ToString.Trim + " " + uDataReader("MiddleName").ToString.Trim + " " + uDataReader("LastName").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "FULLNAMEREVERSE" Then
                        ' FULLNAMEREVERSE produces the pattern "Last, First Middle".
                        GetLinkValue = uDataReader("LastName").ToString.Trim + ", " + uDataReader("FirstName").ToString.Trim + " " + uDataReader("MiddleName").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "BADGEID" Then
                        GetLinkValue = uDataReader("BadgeID").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "EMPLOYEEID" Then
                        GetLinkValue = uDataReader("EmpID").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "H2A" Then
                        GetLinkValue = uDataReader("H2A").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "STREET" OrElse LinkName.ToUpper.Trim = "ADDRESS" Then
                        GetLinkValue = uDataReader("Address").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "CITY" Then
                        GetLinkValue = uDataReader("City").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "ZIP" Then
                        GetLinkValue = uDataReader("Zip").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "STATE" Then
                        GetLinkValue = uDataReader("State").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "FULLADDRESS" Then
                        GetLinkValue = uDataReader("Address").ToString.Trim + " " + uDataReader("strAptNo").ToString.Trim + " " + uDataReader("City").ToString.Trim + ", " + uDataReader("State").ToString.Trim + " " + uDataReader("Zip").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "BIRTHDAY" Then
                        GetLinkValue = uDataReader("DOB").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "SS#" Then
                        GetLinkValue = uDataReader("SS").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "SEX" OrElse LinkName.ToUpper.Trim = "GENDER" Then
                        GetLinkValue = uDataReader("Gender").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "MAIDEN" Then
                        GetLinkValue = uDataReader("Maiden").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "PHONE" Then
                        GetLinkValue = uDataReader("Phone").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "EMAIL" Then
                        GetLinkValue = uDataReader("Email").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "RESIDENT" Then
                        GetLinkValue = uDataReader("Status").ToString.Trim
                    ElseIf LinkName.ToUpper.Trim = "SIGNATURE" Then
                        GetLinkValue = uDataReader("Signature").ToString
                    ElseIf LinkName.ToUpper.Trim = "CREATEDATE" Then
                        GetLinkValue = uDataReader("CreatedOn").ToString
                    ElseIf LinkName.ToUpper.Trim = "MARITALSTATUS" Then
                        GetLinkValue = uDataReader("MStatus").ToString
                    ElseIf LinkName.ToUpper.Trim = "ALIEN#" Then
                        GetLinkValue = uDataReader("AlienID").ToString
                    ElseIf LinkName.ToUpper.Trim = "NUMBEROFDEPENDENTS" Then
                        GetLinkValue = uDataReader("Allowances").ToString
                    Else
                        GetLinkValue = uDataReader(LinkName).ToString()
                    End If
                End If
            End If
            cnn.Close()
        Catch ex As Exception
            If Not cnn Is Nothing Then If cnn.State = ConnectionState.Open Then cnn.Close()

            GetLinkValue = ""
        End Try

    End Function

    ''' <summary>
    ''' Draws page CurrentPage starting from FirstList(CurrentPage). Each item becomes a caption box
    ''' plus an answer control chosen by DocType, stacked downward. Drawing stops once the next top
    ''' passes panel2.Height - 75 or a forced page break applies. It returns with nothing changed
    ''' when there are no items or TopItem is beyond the count.
    ''' </summary>
    Private Sub LoadCurrentPage()
        CurrentTop = 20

        If DocTextEn.Count <= 0 OrElse DocTextEn.Count < TopItem Then Return

        While panel2.Controls.Count > 0
            DisposeFirstPanelControl()
        End While
        panel2.Invalidate()

        ' On the first visit to a page, TopItem still holds the end of the previous page, and that
        ' becomes this page's start.
        If FirstList.Count - 1 < CurrentPage Then
            FirstList.Add(TopItem)
        End If

        Dim iViewTop As Integer = FirstList(CurrentPage)
        TopItem = iViewTop
        Dim Temp As Integer
        For iView As Integer = iViewTop To DocTextEn.Count - 1
            Temp = 0

            Dim lblView As Label = New Label
            lblView.Name = String.Format("lblViewNumber{0}", iView)
            lblView.Font = New Font(lblView.Font.FontFamily, 18)
            lblView.Text = String.Format("{0}.", iView + 1)
            lblView.Text = lblView.Text.Trim()
            lblView.Top = CurrentTop
            lblView.Left = 5
            lblView.Width = 35
            lblView.Height = 35
            lblView.Visible = True
            lblView.BorderStyle = Windows.Forms.BorderStyle.FixedSingle

            ' Date and signature buttons sit 12 px above the row and are double height, so these
            ' rows are pushed down by 10 px.
            If DocType(iView) = 4 OrElse DocType(iView) = 5 Then
                CurrentTop += 10
            End If

            ' The caption shows the text for the current language; ClearTextBox ignores mouse
            ' clicks on it.
            Dim tbView As ClearTextBox = New ClearTextBox
            tbView.Name = String.Format("txtView{0}", iView)
            tbView.Font = New Font(tbView.Font.FontFamily, 14)
            If CurrentLanguage = Language.ENGLISH Then
                tbView.Text = DocTextEn(iView)
            End If
            If CurrentLanguage = Language.SPANISH Then
                tbView.Text = DocTextSp(iView)
            End If

            tbView.Top = CurrentTop
            tbView.Left = 20
            tbView.Visible = True
            tbView.Width = CInt(Me.Width * 0.65)

            ' Type 3 rows are wide centered captions with no answer control.
            If DocType(iView) = 3 Then
                tbView.Width = CInt(Me.Width * 0.85)
                tbView.TextAlign = HorizontalAlignment.Center
            End If

            ' Any non-empty DocField must have at least three comma-separated parts, because parts
            ' 1 and 2 are indexed directly.
            Dim FieldSetup As String = s_NullValue(DocField(iView))
            If Not FieldSetup.Trim() = String.Empty Then
                'Fields 1=alignment 2=text size 3=style
                'Alignment would be CENTER, LEFT, RIGHT
                'Bold, ITALIC, UNDERLINE, NOTHING - default
                Dim aryFields As String() = FieldSetup.Split(",")
                If Not aryFields(0).Trim = "" Then
                    If aryFields(0).Trim.ToUpper = "CENTER" Then tbView.TextAlign = HorizontalAlignment.Center
                    If aryFields(0).Trim.ToUpper = "LEFT" Then tbView.TextAlign = HorizontalAlignment.Left
                    If aryFields(0).Trim.ToUpper = "RIGHT" Then tbView.TextAlign = HorizontalAlignment.Right
                End If

                Dim fSize As Single = tbView.Font.Size
                ' The size takes effect only when a style is also given, since fSize is used only
                ' when the style branch builds a new font. "CENTER,20," centers the text at size
                ' 14, while "LEFT,20,NOTHING" gives regular size 20.
                If Not aryFields(1).Trim = "" Then fSize = CInt(aryFields(1).Trim)

                If Not aryFields(2).Trim = "" Then
                    If aryFields(2).Trim.ToUpper = "BOLD" Then
                        tbView.Font = New Font(tbView.Font.FontFamily, fSize, FontStyle.Bold)
                    ElseIf aryFields(2).Trim.ToUpper = "ITALIC" Then
                        tbView.Font = New Font(tbView.Font.FontFamily, fSize, FontStyle.Italic)
                    ElseIf aryFields(2).Trim.ToUpper = "UNDERLINE" Then
                        tbView.Font = New Font(tbView.Font.FontFamily, fSize, FontStyle.Underline)
                    Else
                        tbView.Font = New Font(tbView.Font.FontFamily, fSize, FontStyle.Regular)
                    End If
                End If
            End If

            ' Measures the single-line width of the caption to estimate how many wrapped lines it
            ' needs.
            Dim objSize As System.Drawing.SizeF
            Using g As System.Drawing.Graphics = Me.CreateGraphics()
                objSize = g.MeasureString(tbView.Text, tbView.Font)
            End Using
            Dim iMulti As Integer = 1
            Dim iWidth As Integer = CInt(objSize.Width + 20)
            Dim iHeight As Integer = tbView.Height

            ' Counts lines by subtracting the box width. For example, a 500 px box with text
            ' measuring 1150 px: 1170 gives 670, then 170, so iMulti is 3 and the height is three
            ' text lines.
            While iWidth > tbView.Width
                iMulti += 1
                iWidth -= tbView.Width
                tbView.Multiline = True
            End While

            If iMulti > 1 Then
                tbView.Multiline = True
                tbView.Height = CInt(objSize.Height * iMulti)
            End If

            ' A wrapped type 3 caption gets one more single-line height on top.
            If DocType(iView) = 3 And iMulti > 1 Then
                tbView.Height += iHeight
            End If

            ' Every caption ends up multiline and borderless; it is not read-only, but
            ' ClearTextBox drops mouse clicks.
            tbView.Height += 5
            tbView.Multiline = True
            tbView.ReadOnly = False
            tbView.BorderStyle = Windows.Forms.BorderStyle.None

            panel2.Controls.Add(tbView)

            ' The names txtValue{i}, chkView{i}, cmdView{i} and cmdToday{i} are how SavePageInfo
            ' and cmdTodayClick find these controls again, so they must stay matched.
            If DocType(iView) = 0 Then
                Dim txtView As TextBox = New TextBox
                txtView.Name = String.Format("txtValue{0}", iView)
                txtView.Font = New Font(txtView.Font.FontFamily, 16)
                txtView.BackColor = Color.White
                txtView.Top = CurrentTop
                txtView.Left = tbView.Left + tbView.Width + 5
                txtView.Visible = True
                txtView.Width = CInt(Me.Width * 0.17)
                txtView.Text = DocValue(iView)
                AddHandler txtView.TextChanged, AddressOf Answer_Changed
                AddHandler txtView.Enter, AddressOf txtEntered
                panel2.Controls.Add(txtView)

            ElseIf DocType(iView) = 1 OrElse DocType(iView) = 2 Then
                ' The checkbox is an image button with a 0/1 Tag, not a CheckBox control.
                Dim ChkView As System.Windows.Forms.Button = New System.Windows.Forms.Button()
                ChkView.Name = String.Format("chkView{0}", iView)
                ChkView.Text = ""
                Dim cChecked As Boolean = False
                If DocValue(iView) = "1" Then
                    cChecked = True
                End If
                ChkView.Top = CurrentTop
                ChkView.Left = tbView.Left + tbView.Width + CInt(Me.Width * 0.1)
                ChkView.Font = New Font(ChkView.Font.FontFamily, 22)
                ChkView.Width = 64
                ChkView.Height = 64
                ChkView.Image = System.Drawing.Bitmap.FromFile("unchecked_checkbox.png")
                AddHandler ChkView.Click, AddressOf Answer_ChangedCheckbox
                ChkView.Tag = 0
                If cChecked = True Then
                    ChkView.Tag = 1
                    ChkView.Image = System.Drawing.Bitmap.FromFile("checked_checkbox.png")
                End If
                ' Adds 40 px below the 64 px button before the next row.
                Temp = 40
                panel2.Controls.Add(ChkView)

            ElseIf DocType(iView) = 3 Then

            ElseIf DocType(iView) = 4 OrElse DocType(iView) = 5 Then
                'Signature = 5   Date = 4
                Dim txtView As Button = New Button
                ' Date and signature buttons keep their original height in Temp, so the row
                ' spacing grows by that amount.
                txtView.Name = String.Format("cmdView{0}", iView)
                txtView.Font = New Font(txtView.Font.FontFamily, 16)
                txtView.BackColor = Color.White
                txtView.Top = CurrentTop - 12
                txtView.Left = tbView.Left + tbView.Width + 5
                txtView.Visible = True
                txtView.Width = CInt(Me.Width * 0.15)
                Temp = txtView.Height
                txtView.Height += txtView.Height
                txtView.Text = DocValue(iView)

                ' A signature button is 1.5 times wider, e.g. 150 becomes 225. It reads "Done"
                ' when the value is "1" or contains "BMP" or "JPG" (case-sensitive); otherwise it
                ' reads "SIGN HERE!".
                If DocType(iView) = 5 Then
                    txtView.Width = txtView.Width + CInt(Truncate(txtView.Width * 0.5))

                    If DocValue(iView) = "1" OrElse DocValue(iView).IndexOf("BMP") >= 0 OrElse DocValue(iView).IndexOf("JPG") >= 0 Then
                        txtView.Text = "Done"
                    Else
                        txtView.Text = "SIGN HERE!"
                    End If

                ElseIf DocType(iView) = 4 Then
                    'add button for current date
                End If

                panel2.Controls.Add(txtView)

                ' The Today button sits just below the date button; its name maps back to the date
                ' button in cmdTodayClick.
                If DocType(iView) = 4 Then
                    Dim todayButton As Button = New Button
                    todayButton.Name = String.Format("cmdToday{0}", iView)
                    AddHandler todayButton.Click, AddressOf cmdTodayClick
                    todayButton.Font = New Font(todayButton.Font.FontFamily, 14)
                    todayButton.BackColor = Color.White
                    todayButton.Top = CurrentTop - 12 - 10
                    todayButton.Top += todayButton.Height
                    todayButton.Height += 10
                    todayButton.Left = txtView.Left + txtView.Width + 5
                    todayButton.Text = "Today"
                    panel2.Controls.Add(todayButton)
                End If
            End If

            ' TopItem is incremented before the overflow check, so the row that crosses the limit
            ' stays on this page and the next page starts after it.
            TopItem += 1
            CurrentTop += tbView.Height + 10 + Temp
            If DocType(iView) = 3 Then
                CurrentTop += 15
            End If
            If CurrentTop > panel2.Height - 75 Then
                Exit For
            End If

            ' With force "1", an empty language or "0" always ends the page, "1" ends it only
            ' while English is shown, and "2" only while Spanish is shown. The value must be
            ' longer than one character, so "1" alone never breaks; "1,2" breaks only in Spanish.
            Dim NewPage As String = s_NullValue(DocNewPage(iView).Trim())
            If Not NewPage = String.Empty And Not NewPage = "0" And Len(NewPage.Trim) > 1 Then
                Dim NewPageRoot As String() = NewPage.Split(",")
                Dim bForce As String = NewPageRoot(0)
                Dim sLang As String = NewPageRoot(1)
                If bForce.Trim = "1" Then
                    If sLang.Trim = String.Empty Or sLang.Trim = "0" Then Exit For
                    If btnLanguageEspanol.Visible And sLang.Trim = "1" Then Exit For
                    If btnLanguageEnglish.Visible And sLang.Trim = "2" Then Exit For
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Turns Nothing into "" and trims anything else.
    ''' </summary>
    Protected Function s_NullValue(ByVal object_string As Object) As String
        If object_string Is Nothing Then
            Return String.Empty
        Else
            Return object_string.ToString.Trim()
        End If
    End Function

    ''' <summary>
    ''' Finds the matching cmdView button by name and writes the current date as month/day/year
    ''' without zero padding; SavePageInfo later copies that text into DocValue.
    ''' </summary>
    Private Sub cmdTodayClick(sender As Object, e As EventArgs)
        Dim today As Button = CType(sender, Button)
        Dim txtDate As Button = CType(panel2.Controls(today.Name.Replace("cmdToday", "cmdView")), Button)
        txtDate.Text = String.Format("{0}/{1}/{2}", System.DateTime.Now.Month, System.DateTime.Now.Day, System.DateTime.Now.Year)
    End Sub

    ''' <summary>
    ''' Copies answers from the controls of the items drawn on the current page,
    ''' FirstList(CurrentPage) to TopItem - 1, into DocValue. It must run before those controls are
    ''' cleared. Types 3 and 5 are skipped, so a signature keeps its loaded value.
    ''' </summary>
    Private Sub SavePageInfo()
        Dim StartPage As Integer = FirstList(CurrentPage)
        Dim Temp As Integer

        For Temp = StartPage To TopItem - 1
            If DocType(Temp) = 0 Then
                Dim t As TextBox = CType(panel2.Controls("txtValue" & Temp.ToString), TextBox)
                If Not t Is Nothing Then
                    DocValue(Temp) = t.Text.Trim
                End If
            ElseIf DocType(Temp) = 1 OrElse DocType(Temp) = 2 Then
                Dim t As System.Windows.Forms.Button = CType(panel2.Controls("chkView" & Temp.ToString), System.Windows.Forms.Button)
                ' A missing Tag counts as unchecked.
                If t.Tag Is Nothing Then t.Tag = 0
                If t.Tag.Equals(1) Then
                    DocValue(Temp) = "1"
                Else
                    DocValue(Temp) = "0"
                End If
            ElseIf DocType(Temp) = 4 Then
                'Date = 4
                Dim t As Button = CType(panel2.Controls(String.Format("cmdView{0}", Temp)), Button)
                If Not t Is Nothing Then
                    DocValue(Temp) = t.Text.Trim
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Saves the current page, then replaces the stored answers for the badge: it deletes them and
    ''' inserts one row for every item, including items on pages never shown, whose values come from
    ''' loading. Returns 1 on success, 0 when HoldRowID is -1, and -1 on any exception, by which
    ''' point the delete may already have run.
    ''' </summary>
    Private Function SaveBadgeInfo() As Integer
        SaveBadgeInfo = 0
        SavePageInfo()

        Dim Temp As Integer
        Dim dbConnection As SqlCeConnection = Nothing

        Try
            'Step 1.  Open the connection
            dbConnection = New SqlCeConnection(Setting.strConnection)
            dbConnection.Open()

            Dim uCommand As SqlCeCommand = dbConnection.CreateCommand

            If Not HoldRowID = -1 Then
                uCommand.CommandText = "delete from EmpDocAnswers where BadgeID=@pID"
                uCommand.Parameters.Clear()
                uCommand.Parameters.AddWithValue("@pID", If(StartBadgeID, String.Empty))
                uCommand.ExecuteNonQuery()

                ' After the delete the select returns no rows, so Fill only supplies the column
                ' schema for the new rows.
                Dim uDataAdapter As New SqlCeDataAdapter("select * from EmpDocanswers where BadgeID=@pID", dbConnection)
                uDataAdapter.SelectCommand.Parameters.AddWithValue("@pID", If(StartBadgeID, String.Empty))
                Dim uDataTable As New DataTable
                uDataAdapter.Fill(uDataTable)

                uDataTable.BeginLoadData()
                Dim uDataRow As DataRow
                For Temp = 0 To DocTextEn.Count - 1
                    uDataRow = uDataTable.NewRow()

                    uDataRow("BadgeID") = StartBadgeID
                    uDataRow("ItemCode") = DocCode(Temp)
                    uDataRow("Answer") = DocValue(Temp)

                    uDataTable.Rows.Add(uDataRow)
                Next
                uDataTable.EndLoadData()

                ' The command builder derives the INSERT that Update uses from the adapter's
                ' select, and each added row is inserted.
                Dim uCmd As SqlCeCommandBuilder = New SqlCeCommandBuilder(uDataAdapter)
                uDataAdapter.Update(uDataTable)

                If SaveBadgeInfo = 0 Then SaveBadgeInfo = 1
            End If

            dbConnection.Close()
        Catch ex As Exception
            If Not dbConnection Is Nothing Then If dbConnection.State = ConnectionState.Open Then dbConnection.Close()
            SaveBadgeInfo = -1
        End Try

    End Function

    ''' <summary>
    ''' LoadCurrentPage restarts from the recorded FirstList entry of the previous page, so the
    ''' TopItem set here is replaced when the page is drawn.
    ''' </summary>
    Private Sub btnPageUp_Click(sender As Object, e As EventArgs) Handles btnPageUp.Click
        SavePageInfo()
        If CurrentPage > 0 Then
            TopItem = FirstList(CurrentPage) - 1
            CurrentPage -= 1
            LoadCurrentPage()
        End If
    End Sub

    ''' <summary>
    ''' Moves forward only when items remain after the last one drawn.
    ''' </summary>
    Private Sub btnPageDown_Click(sender As Object, e As EventArgs) Handles btnPageDown.Click
        SavePageInfo()
        If DocTextEn.Count > TopItem Then
            CurrentPage += 1
            LoadCurrentPage()
        End If
    End Sub

    Private Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        timer1.Enabled = False
        LoadCurrentPage()
    End Sub

    Private Sub Answer_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        MadeChanges = 1
    End Sub

    ''' <summary>
    ''' Removes the control at index 0 and disposes it, along with the font and button image created
    ''' for it. A font that is panel2's own font is left alone. Callers loop until the panel is
    ''' empty.
    ''' </summary>
    Private Sub DisposeFirstPanelControl()
        Dim ctl As Control = panel2.Controls(0)
        Dim ctlFont As Font = ctl.Font
        Dim ctlImage As System.Drawing.Image = Nothing
        If TypeOf ctl Is ButtonBase Then ctlImage = CType(ctl, ButtonBase).Image
        panel2.Controls.RemoveAt(0)
        ctl.Dispose()
        If ctlFont IsNot panel2.Font Then ctlFont.Dispose()
        If ctlImage IsNot Nothing Then ctlImage.Dispose()
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

    End Sub

    ''' <summary>
    ''' A TextBox that drops left and right mouse button messages before the base class sees them,
    ''' so clicks do not reach its own handling; all other messages pass through.
    ''' </summary>
    Public Class ClearTextBox
        Inherits TextBox

        Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
            Select Case m.Msg
                Case &H201, &H202, &H203 'Mouse down, up, doubleclick
                    If True Then
                        Return 'Just ignore the Mouse Activity Messages
                    End If

                Case &H204, &H205, &H206 'Right mouse down, up, doubleclick
                    If True Then
                        Return 'Just ignore the Mouse Activity Messages
                    End If
            End Select
            MyBase.WndProc(m)
        End Sub


    End Class

    ''' <summary>
    ''' The setup value "2" maps to SPANISH and anything else maps to ENGLISH.
    ''' </summary>
    Private Enum Language
        ENGLISH
        SPANISH
    End Enum

    ''' <summary>
    ''' The form closes with OK only when SaveBadgeInfo returns 1; any other result leaves it open.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim iRet As Integer = SaveBadgeInfo()
        If iRet = 1 Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        ElseIf iRet = -1 Then
            'error saving data
        ElseIf iRet = -2 Then
            'need required task
        End If
    End Sub
End Class
