' The numbered badge layouts whose own designs are not in the code: each is the shared plain
' layout of xrBadgeTemplateBase, with the constructor its callers (frmEmployeeEvdaTor,
' frmPrintMultiBadge) use.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Parameters

''' <summary>Layout 1: as layout 4, a blank company crew setting hides the crew line.</summary>
Public Class xrBadgeTemplate1
    Inherits xrBadgeTemplateBase

    ''' <summary>
    ''' Layout 1 is the only layout here that can turn the crew line on, which the base leaves
    ''' hidden. Trim makes a crew value of "  " count as blank.
    ''' </summary>
    Public Sub New(ByVal strUseCompanyName As String, ByVal strCrew As String)
        ' No food flag is passed, so the base default "" keeps the MEAL mark hidden.
        MyBase.New(strUseCompanyName)
        lblCrew.Visible = (Trim(strCrew) <> "")
    End Sub
End Class

''' <summary>
''' This and each following single-argument layout is the base card unchanged: crew hidden and MEAL
''' hidden.
''' </summary>
Public Class xrBadgeTemplate3
    Inherits xrBadgeTemplateBase

    ''' <summary>
    ''' Only exactly "1" shows the company name label. Any other value, such as "0", "" or " 1",
    ''' shows the logo picture instead.
    ''' </summary>
    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate8
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate9
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate11
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate12
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate13
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate14
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate17
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate17Fensavan
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate18
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplate25
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplateFensavanCustom1
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

Public Class xrBadgeTemplateTORLALIA
    Inherits xrBadgeTemplateBase

    Public Sub New(ByVal strUseCompanyName As String)
        MyBase.New(strUseCompanyName)
    End Sub
End Class

''' <summary>
''' Layout 16: also shows the employer name and the farm phone number the caller puts in the
''' report parameters prmCompanyName and prmPhoneNo.
''' </summary>
Public Class xrBadgeTemplate16
    Inherits xrBadgeTemplateBase

    ''' <summary>
    ''' strFoodEligible is passed through, so "1" shows the MEAL box and anything else hides it.
    ''' </summary>
    Public Sub New(ByVal strUseCompanyName As String, ByVal strFoodEligible As String)
        MyBase.New(strUseCompanyName, strFoodEligible)
        ' Both parameters start empty. Their names must match the bracketed names in the label
        ' text below, or that text does not resolve.
        Me.Parameters.Add(New Parameter() With {.Name = "prmCompanyName", .Value = ""})
        Me.Parameters.Add(New Parameter() With {.Name = "prmPhoneNo", .Value = ""})
        Dim lblEmployer As New XRLabel()
        ' The label sits at y 180 with height 18, so it ends at 198 on a card 200 high, just under
        ' the badge number label (162 + 18 = 180). With a blank property, the label gets no
        ' dtBadge binding.
        Place(lblEmployer, 95, 180, 218, 18, "", "")
        ' Both values share one line, two spaces apart, so either can be blank and the other still
        ' prints.
        lblEmployer.Text = "[Parameters.prmCompanyName]  [Parameters.prmPhoneNo]"
        lblEmployer.Font = New Font("Microsoft Sans Serif", 7.0!)
    End Sub
End Class

Public Class xrBadgeTemplate21
    Inherits xrBadgeTemplateBase

    ''' <summary>
    ''' Layout 21 forwards the food flag as layout 16 does, but adds no employer line.
    ''' </summary>
    Public Sub New(ByVal strUseCompanyName As String, ByVal strFoodEligible As String)
        MyBase.New(strUseCompanyName, strFoodEligible)
    End Sub
End Class
