' Stand-in for DevExpress.XtraTab: a tab control and its pages over the Windows Forms TabControl,
' with pages that can be hidden (PageVisible) and a SelectedPageChanged event.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Private ReadOnly mobjPrevPage As XtraTabPage
        Private ReadOnly mobjPage As XtraTabPage

        Public Sub New(ByVal prevPage As XtraTabPage, ByVal page As XtraTabPage)
            mobjPrevPage = prevPage
            mobjPage = page
        End Sub

        Public ReadOnly Property PrevPage As XtraTabPage
            Get
                Return mobjPrevPage
            End Get
        End Property

        Public ReadOnly Property Page As XtraTabPage
            Get
                Return mobjPage
            End Get
        End Property
    End Class

    ''' <summary>Appearance of a page: its header (kept) and its client area (background colour applied).</summary>
    Public Class PageAppearance
        Public ReadOnly Property Header As New AppearanceObject()
        Public ReadOnly Property PageClient As New AppearanceObject()
    End Class

    Public Class XtraTabPage
        Inherits TabPage

        Private ReadOnly mobjAppearance As New PageAppearance()
        Private mblnPageVisible As Boolean = True
        Friend Owner As XtraTabControl

        Public Sub New()
            AddHandler mobjAppearance.PageClient.Changed, Sub(sender, e) mobjAppearance.PageClient.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As PageAppearance
            Get
                Return mobjAppearance
            End Get
        End Property

        ''' <summary>
        ''' The value is only stored and nothing here reads it, so unlike DevExpress, where this
        ''' setting decides whether a page's image is painted in the skin's colours, it has no
        ''' visible effect.
        ''' </summary>
        Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default

        ''' <summary>False takes the page's tab away; True puts it back in its place.</summary>
        Public Property PageVisible As Boolean
            Get
                Return mblnPageVisible
            End Get
            Set(ByVal value As Boolean)
                If value = mblnPageVisible Then Return
                mblnPageVisible = value
                If Owner IsNot Nothing Then Owner.ShowPages()
            End Set
        End Property
    End Class

    Public Class XtraTabPageCollection
        Private ReadOnly mobjOwner As XtraTabControl

        Friend Sub New(ByVal objOwner As XtraTabControl)
            mobjOwner = objOwner
        End Sub

        Public Sub AddRange(ByVal pages As XtraTabPage())
            For Each objPage As XtraTabPage In pages
                objPage.Owner = mobjOwner
                mobjOwner.AllPages.Add(objPage)
            Next
            mobjOwner.ShowPages()
        End Sub

        ''' <summary>Every page, the hidden ones too.</summary>
        Public ReadOnly Property Count As Integer
            Get
                Return mobjOwner.AllPages.Count
            End Get
        End Property
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Friend ReadOnly AllPages As New List(Of XtraTabPage)
        Private ReadOnly mobjTabPages As XtraTabPageCollection
        Private mobjSelectedPage As XtraTabPage
        Private mobjPrevPage As XtraTabPage
        Private mblnShowing As Boolean
        Private mintInit As Integer

        Public Event SelectedPageChanged(ByVal sender As Object, ByVal e As TabPageChangedEventArgs)

        Public Sub New()
            mobjTabPages = New XtraTabPageCollection(Me)
        End Sub

        ''' <summary>
        ''' Nothing subscribes to this object's Changed event or calls ApplyTo with it, so fonts and
        ''' colours set here are kept but never reach the control. In DevExpress, the tab control's
        ''' Appearance does change how the control is painted. Only a page's Appearance.PageClient
        ''' is applied, to that page.
        ''' </summary>
        Public Shadows ReadOnly Property Appearance As New AppearanceObject()
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel()

        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return mobjTabPages
            End Get
        End Property

        ''' <summary>The page shown; may be set before the pages are added.</summary>
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                mobjSelectedPage = value
                If value IsNot Nothing AndAlso MyBase.TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property

        ''' <summary>The place of the page shown among all pages (hidden ones too); a hidden page or a
        ''' place out of range is not selected.</summary>
        Public Property SelectedTabPageIndex As Integer
            Get
                Return AllPages.IndexOf(SelectedTabPage)
            End Get
            Set(ByVal value As Integer)
                If value >= 0 AndAlso value < AllPages.Count AndAlso AllPages(value).PageVisible Then SelectedTabPage = AllPages(value)
            End Set
        End Property

        ''' <summary>Puts the visible pages in the tab strip, in the order they were added.</summary>
        Friend Sub ShowPages()
            Dim objSelected As XtraTabPage = If(SelectedTabPage, mobjSelectedPage)
            mblnShowing = True
            Try
                Dim intIndex As Integer = 0
                For Each objPage As XtraTabPage In AllPages
                    Dim blnShown As Boolean = MyBase.TabPages.Contains(objPage)
                    If objPage.PageVisible AndAlso Not blnShown Then
                        MyBase.TabPages.Insert(intIndex, objPage)
                    ElseIf Not objPage.PageVisible AndAlso blnShown Then
                        MyBase.TabPages.Remove(objPage)
                    End If
                    If objPage.PageVisible Then intIndex += 1
                Next
                If objSelected IsNot Nothing AndAlso MyBase.TabPages.Contains(objSelected) Then SelectedTab = objSelected
            Finally
                mblnShowing = False
            End Try
            RaiseSelectedPageChanged()
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not mblnShowing Then RaiseSelectedPageChanged()
        End Sub

        ''' <summary>Not raised while the designer sets the control up.</summary>
        Private Sub RaiseSelectedPageChanged()
            Dim objPage As XtraTabPage = SelectedTabPage
            If objPage Is mobjPrevPage Then Return
            Dim objPrev As XtraTabPage = mobjPrevPage
            mobjPrevPage = objPage
            If mintInit = 0 Then RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(objPrev, objPage))
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mintInit += 1
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            If mintInit > 0 Then mintInit -= 1
            If mintInit = 0 Then mobjPrevPage = SelectedTabPage
        End Sub
    End Class

End Namespace
