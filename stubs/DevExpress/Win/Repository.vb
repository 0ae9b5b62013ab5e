' Stand-in for DevExpress.XtraEditors.Repository, .Controls and .Mask: the settings objects
' ("Properties") of the editors and the in-grid editors, editor buttons, look-up columns, input
' masks. Each settings object tells its editor when it changes, and the editor applies it.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Text
Imports System.Text.RegularExpressions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum

    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
    End Enum

    Public Enum CheckStyles
        Standard
    End Enum

    Public Enum ExceptionMode
        DisplayError
        NoAction
    End Enum

    Public Enum FilterButtonShowMode
        [Default]
        Button
    End Enum

    Public Enum PictureSizeMode
        Clip
        Stretch
    End Enum

    Public Enum TextEditStyles
        Standard
    End Enum

    Public Class EditorButtonImageOptions
    End Class

    ''' <summary>A button of a button editor (the drop-down arrow); the editors draw their own.</summary>
    Public Class EditorButton
        Private ReadOnly menmKind As ButtonPredefines

        Public Sub New(ByVal kind As ButtonPredefines)
            menmKind = kind
        End Sub

        ''' <summary>
        ''' Only kind is kept; the caption, width, enabled and visible flags, shortcut, appearances,
        ''' tool tip and tag are ignored in this stub, unlike DevExpress, whose EditorButton stores
        ''' each of them.
        ''' </summary>
        Public Sub New(ByVal kind As ButtonPredefines, ByVal caption As String, ByVal width As Integer, ByVal enabled As Boolean,
                       ByVal visible As Boolean, ByVal isLeft As Boolean, ByVal imageOptions As EditorButtonImageOptions,
                       ByVal shortcut As KeyShortcut, ByVal appearance As SerializableAppearanceObject,
                       ByVal appearanceHovered As SerializableAppearanceObject, ByVal appearancePressed As SerializableAppearanceObject,
                       ByVal appearanceDisabled As SerializableAppearanceObject, ByVal toolTip As String, ByVal tag As Object,
                       ByVal superTip As Object)
            menmKind = kind
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits ObjectModel.Collection(Of EditorButton)

        Public Sub AddRange(ByVal buttons As EditorButton())
            For Each objButton As EditorButton In buttons
                Add(objButton)
            Next
        End Sub
    End Class

    ''' <summary>A column of a look-up editor's drop-down list.</summary>
    Public Class LookUpColumnInfo
        Friend ReadOnly FieldName As String
        Friend ReadOnly Caption As String
        Friend ReadOnly Width As Integer
        Friend ReadOnly Visible As Boolean = True

        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal width As Integer)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Width = width
        End Sub

        Public Sub New(ByVal fieldName As String, ByVal width As Integer, ByVal caption As String)
            Me.New(fieldName, caption, width)
        End Sub

        ''' <summary>
        ''' The formatType, formatString and alignment arguments are ignored in this stub, while the
        ''' DevExpress column keeps them as FormatType, FormatString and Alignment.
        ''' </summary>
        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal width As Integer, ByVal formatType As FormatType,
                       ByVal formatString As String, ByVal visible As Boolean, ByVal alignment As HorzAlignment)
            Me.New(fieldName, caption, width)
            Me.Visible = visible
        End Sub
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits ObjectModel.Collection(Of LookUpColumnInfo)

        Public Sub AddRange(ByVal columns As LookUpColumnInfo())
            For Each objColumn As LookUpColumnInfo In columns
                Add(objColumn)
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
        RegEx
    End Enum

    ''' <summary>Input mask of a text editor. Numeric takes a signed decimal number; RegEx takes
    ''' only input that can still grow into a match of EditMask, putting in the pattern's fixed
    ''' characters (such as "-") where the typed character needs them.</summary>
    Public Class MaskProperties
        Private mstrEditMask As String = ""
        Private menmMaskType As MaskType = MaskType.None
        Private mobjPrefix As Regex
        Private mstrLiterals As String = ""

        Public Property EditMask As String
            Get
                Return mstrEditMask
            End Get
            Set(ByVal value As String)
                mstrEditMask = If(value, "")
                mobjPrefix = Nothing
            End Set
        End Property

        Public Property MaskType As MaskType
            Get
                Return menmMaskType
            End Get
            Set(ByVal value As MaskType)
                menmMaskType = value
            End Set
        End Property

        ''' <summary>The text after typing chKey over the selection, or Nothing when the mask refuses it.
        ''' intCaret gets the caret position after the typed character.</summary>
        Friend Function ApplyKey(ByVal strText As String, ByVal intStart As Integer, ByVal intLength As Integer,
                                 ByVal chKey As Char, ByRef intCaret As Integer) As String
            Dim strHead As String = strText.Substring(0, intStart)
            Dim strTail As String = strText.Substring(intStart + intLength)
            intCaret = intStart + 1
            Select Case menmMaskType
                ' In this stub a Numeric mask ignores EditMask and accepts any optionally negative
                ' decimal that uses the current culture's separator, with no group separators. In
                ' DevExpress, EditMask is a numeric format string such as n2 that limits what may
                ' be typed.
                Case MaskType.Numeric
                    Dim strNew As String = strHead & chKey & strTail
                    Dim strSep As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                    If Regex.IsMatch(strNew, "^-?\d*(" & Regex.Escape(strSep) & "\d*)?$") Then Return strNew
                    Return Nothing
                Case MaskType.RegEx
                    If mstrEditMask = "" Then Return strHead & chKey & strTail
                    If mobjPrefix Is Nothing Then BuildRegex()
                    ' The typed character alone, or after one or two of the pattern's fixed characters.
                    Dim lstInserts As New List(Of String) From {""}
                    For Each chA As Char In mstrLiterals
                        lstInserts.Add(chA)
                    Next
                    For Each chA As Char In mstrLiterals
                        For Each chB As Char In mstrLiterals
                            lstInserts.Add(chA & chB)
                        Next
                    Next
                    For Each strInsert As String In lstInserts
                        If strInsert.IndexOf(chKey) >= 0 Then Continue For
                        Dim strNew As String = strHead & strInsert & chKey & strTail
                        If mobjPrefix.IsMatch(strNew) Then
                            intCaret = intStart + strInsert.Length + 1
                            Return strNew
                        End If
                    Next
                    Return Nothing
            End Select
            Return strHead & chKey & strTail
        End Function

        ''' <summary>Builds the whole-match and the can-still-match expressions of EditMask.</summary>
        Private Sub BuildRegex()
            Dim intPos As Integer = 0
            Dim strFull As String = ""
            Dim strPrefix As String = ""
            Dim sbLiterals As New StringBuilder()
            ParseAlternation(mstrEditMask, intPos, strFull, strPrefix, sbLiterals)
            mobjPrefix = New Regex("^(?:" & strPrefix & ")$")
            mstrLiterals = sbLiterals.ToString()
        End Sub

        Private Shared Sub ParseAlternation(ByVal strMask As String, ByRef intPos As Integer, ByRef strFull As String,
                                            ByRef strPrefix As String, ByVal sbLiterals As StringBuilder)
            Dim lstFull As New List(Of String)
            Dim lstPrefix As New List(Of String)
            Do
                Dim strF As String = "", strP As String = ""
                ParseSequence(strMask, intPos, strF, strP, sbLiterals)
                lstFull.Add(strF)
                lstPrefix.Add(strP)
                If intPos < strMask.Length AndAlso strMask(intPos) = "|"c Then
                    intPos += 1
                Else
                    Exit Do
                End If
            Loop
            strFull = "(?:" & String.Join("|", lstFull) & ")"
            strPrefix = "(?:" & String.Join("|", lstPrefix) & ")"
        End Sub

        ''' <summary>A prefix of a1 a2 .. an is a prefix of a1, or a1 followed by a prefix of a2 .. an.</summary>
        Private Shared Sub ParseSequence(ByVal strMask As String, ByRef intPos As Integer, ByRef strFull As String,
                                         ByRef strPrefix As String, ByVal sbLiterals As StringBuilder)
            Dim lstFull As New List(Of String)
            Dim lstPrefix As New List(Of String)
            While intPos < strMask.Length AndAlso strMask(intPos) <> ")"c AndAlso strMask(intPos) <> "|"c
                Dim strF As String = "", strP As String = ""
                Dim chAtom As Char = strMask(intPos)
                If chAtom = "("c Then
                    intPos += 1
                    If strMask.Substring(intPos).StartsWith("?:") Then intPos += 2
                    ParseAlternation(strMask, intPos, strF, strP, sbLiterals)
                    intPos += 1
                ElseIf chAtom = "["c Then
                    Dim intEnd As Integer = strMask.IndexOf("]"c, intPos + 2)
                    If intEnd < 0 Then intEnd = strMask.Length - 1
                    strF = strMask.Substring(intPos, intEnd - intPos + 1)
                    strP = "(?:" & strF & ")?"
                    intPos = intEnd + 1
                ElseIf chAtom = "\"c AndAlso intPos + 1 < strMask.Length Then
                    Dim chNext As Char = strMask(intPos + 1)
                    strF = "\" & chNext
                    If Not Char.IsLetterOrDigit(chNext) Then sbLiterals.Append(chNext)
                    strP = "(?:" & strF & ")?"
                    intPos += 2
                ElseIf chAtom = "^"c OrElse chAtom = "$"c Then
                    intPos += 1
                    Continue While
                Else
                    strF = If(chAtom = "."c, ".", Regex.Escape(chAtom))
                    If chAtom <> "."c Then sbLiterals.Append(chAtom)
                    strP = "(?:" & strF & ")?"
                    intPos += 1
                End If
                ' Quantifier: some whole copies, then a prefix of one more.
                If intPos < strMask.Length Then
                    Dim chQ As Char = strMask(intPos)
                    If chQ = "?"c Then
                        strF = "(?:" & strF & ")?"
                        intPos += 1
                    ElseIf chQ = "*"c OrElse chQ = "+"c Then
                        strP = "(?:" & strF & ")*" & strP
                        strF = "(?:" & strF & ")" & chQ
                        intPos += 1
                    ElseIf chQ = "{"c Then
                        Dim intEnd As Integer = strMask.IndexOf("}"c, intPos)
                        Dim arrParts As String() = strMask.Substring(intPos + 1, intEnd - intPos - 1).Split(","c)
                        Dim strMax As String = If(arrParts.Length = 1, arrParts(0), arrParts(1))
                        Dim strPrevMax As String = If(strMax = "", "", CStr(Math.Max(0, CInt(strMax) - 1)))
                        strP = "(?:" & strF & "){0," & strPrevMax & "}" & strP
                        strF = "(?:" & strF & ")" & strMask.Substring(intPos, intEnd - intPos + 1)
                        intPos = intEnd + 1
                    End If
                End If
                lstFull.Add(strF)
                lstPrefix.Add(strP)
            End While
            strFull = String.Join("", lstFull)
            strPrefix = ""
            For intI As Integer = lstFull.Count - 1 To 0 Step -1
                If intI = lstFull.Count - 1 Then
                    strPrefix = lstPrefix(intI)
                Else
                    strPrefix = "(?:" & lstPrefix(intI) & "|" & lstFull(intI) & strPrefix & ")"
                End If
            Next
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Enum CalendarView
        [Default]
        TouchUI
    End Enum

    ''' <summary>Settings of an editor, also used on its own as an in-grid editor.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly mobjAppearance As New AppearanceObject()
        Private mintInit As Integer

        ''' <summary>Raised when a setting changes (not between BeginInit and EndInit).</summary>
        Friend Event PropertiesChanged As EventHandler

        Public Sub New()
            AddHandler mobjAppearance.Changed, Sub(sender, e) OnChanged()
        End Sub

        Public Property Name As String = ""
        ''' <summary>
        ''' Changing AutoHeight raises no PropertiesChanged in this stub, unlike DevExpress, where
        ''' the editor is told of the change.
        ''' </summary>
        Public Property AutoHeight As Boolean = True

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return mobjAppearance
            End Get
        End Property

        Protected Sub OnChanged()
            If mintInit = 0 Then RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mintInit += 1
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            If mintInit > 0 Then mintInit -= 1
            OnChanged()
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private mchrPasswordChar As Char = ControlChars.NullChar

        Public ReadOnly Property Mask As New MaskProperties()

        Public Property PasswordChar As Char
            Get
                Return mchrPasswordChar
            End Get
            Set(ByVal value As Char)
                mchrPasswordChar = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As New EditorButtonCollection()
        Public Property TextEditStyle As TextEditStyles = TextEditStyles.Standard
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemButtonEdit()
        Public Property CalendarView As CalendarView = CalendarView.Default
        Public Property NullDate As Date = Date.MinValue
        Public Property NullDateCalendarValue As Date = Date.MinValue
        Public Property VistaDisplayMode As DefaultBoolean = DefaultBoolean.Default
    End Class

    ''' <summary>A drop-down list of the rows of DataSource (a DataTable, DataView or any list):
    ''' shows DisplayMember, gives ValueMember.</summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit

        Private mobjDataSource As Object
        Private mstrDisplayMember As String = ""
        Private mstrValueMember As String = ""
        Private mintDropDownRows As Integer = 7

        Public ReadOnly Property Columns As New LookUpColumnInfoCollection()
        Public ReadOnly Property AppearanceDropDown As New AppearanceObject()
        ''' <summary>
        ''' NullText starts empty in this stub, whereas DevExpress starts it as "[EditValue is
        ''' null]".
        ''' </summary>
        Public Property NullText As String = ""

        Public Property DataSource As Object
            Get
                Return mobjDataSource
            End Get
            Set(ByVal value As Object)
                mobjDataSource = value
                OnChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return mstrDisplayMember
            End Get
            Set(ByVal value As String)
                mstrDisplayMember = If(value, "")
                OnChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return mstrValueMember
            End Get
            Set(ByVal value As String)
                mstrValueMember = If(value, "")
                OnChanged()
            End Set
        End Property

        Public Property DropDownRows As Integer
            Get
                Return mintDropDownRows
            End Get
            Set(ByVal value As Integer)
                mintDropDownRows = value
                OnChanged()
            End Set
        End Property

        ''' <summary>The list as (text, value) pairs.</summary>
        Friend Function GetItems() As List(Of LookUpItem)
            Dim lstItems As New List(Of LookUpItem)
            Dim objList As Object = mobjDataSource
            If TypeOf objList Is DataTable Then objList = DirectCast(objList, DataTable).DefaultView
            If TypeOf objList Is DataSet AndAlso DirectCast(objList, DataSet).Tables.Count > 0 Then objList = DirectCast(objList, DataSet).Tables(0).DefaultView
            If Not TypeOf objList Is IEnumerable OrElse TypeOf objList Is String Then Return lstItems
            Dim strDisplay As String = If(mstrDisplayMember <> "", mstrDisplayMember, mstrValueMember)
            Dim strValue As String = If(mstrValueMember <> "", mstrValueMember, mstrDisplayMember)
            If strDisplay = "" AndAlso TypeOf objList Is DataView AndAlso DirectCast(objList, DataView).Table.Columns.Count > 0 Then
                strDisplay = DirectCast(objList, DataView).Table.Columns(0).ColumnName
                strValue = strDisplay
            End If
            For Each objItem As Object In DirectCast(objList, IEnumerable)
                Dim objText As Object = GetMember(objItem, strDisplay)
                lstItems.Add(New LookUpItem(If(objText Is Nothing OrElse IsDBNull(objText), "", objText.ToString()), GetMember(objItem, strValue)))
            Next
            Return lstItems
        End Function

        Private Shared Function GetMember(ByVal objItem As Object, ByVal strMember As String) As Object
            If strMember = "" OrElse objItem Is Nothing Then Return objItem
            If TypeOf objItem Is DataRowView Then
                Dim drv As DataRowView = DirectCast(objItem, DataRowView)
                If drv.Row.Table.Columns.Contains(strMember) Then Return drv(strMember)
                Return Nothing
            End If
            Dim objProperty As PropertyDescriptor = TypeDescriptor.GetProperties(objItem).Find(strMember, True)
            If objProperty Is Nothing Then Return objItem
            Return objProperty.GetValue(objItem)
        End Function
    End Class

    ''' <summary>One entry of a look-up list (public properties so a grid combo column can bind to it).</summary>
    Friend Class LookUpItem
        Private ReadOnly mstrText As String
        Private ReadOnly mobjValue As Object

        Friend Sub New(ByVal strText As String, ByVal objValue As Object)
            mstrText = strText
            mobjValue = objValue
        End Sub

        Public ReadOnly Property Text As String
            Get
                Return mstrText
            End Get
        End Property

        Public ReadOnly Property Value As Object
            Get
                Return mobjValue
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return mstrText
        End Function

        ''' <summary>Same value, also when one side is a string and the other a number.</summary>
        Friend Function HasValue(ByVal objValue As Object) As Boolean
            If Equals(mobjValue, objValue) Then Return True
            If mobjValue Is Nothing OrElse objValue Is Nothing OrElse IsDBNull(objValue) Then Return False
            Return String.Equals(Convert.ToString(mobjValue).Trim(), Convert.ToString(objValue).Trim())
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private mstrCaption As String = "Check"
        Private menmGlyphAlignment As HorzAlignment = HorzAlignment.Default

        Public Property CheckStyle As CheckStyles = CheckStyles.Standard

        Public Property Caption As String
            Get
                Return mstrCaption
            End Get
            Set(ByVal value As String)
                mstrCaption = value
                OnChanged()
            End Set
        End Property

        Public Property GlyphAlignment As HorzAlignment
            Get
                Return menmGlyphAlignment
            End Get
            Set(ByVal value As HorzAlignment)
                menmGlyphAlignment = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Private menmSizeMode As PictureSizeMode = PictureSizeMode.Clip
        Private menmBorderStyle As BorderStyles = BorderStyles.Default

        Public Property AllowScrollOnMouseWheel As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowZoomOnMouseWheel As DefaultBoolean = DefaultBoolean.Default
        Public Property AllowScrollViaMouseDrag As Boolean
        Public Property [ReadOnly] As Boolean
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility = CameraMenuItemVisibility.Auto

        Public Property SizeMode As PictureSizeMode
            Get
                Return menmSizeMode
            End Get
            Set(ByVal value As PictureSizeMode)
                menmSizeMode = value
                OnChanged()
            End Set
        End Property

        Public Property BorderStyle As BorderStyles
            Get
                Return menmBorderStyle
            End Get
            Set(ByVal value As BorderStyles)
                menmBorderStyle = value
                OnChanged()
            End Set
        End Property
    End Class

End Namespace
