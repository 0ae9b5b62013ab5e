Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode

''' <summary>
''' The plain badge layout the numbered layouts without a designer of their own share (see
''' xrBadgeTemplates.vb): a landscape card, one per dtBadge row, with the photo and employee number
''' on the left and the company logo (or name), crew, names, badge-number barcode and badge number on
''' the right. Sizes are hundredths of an inch.
''' </summary>
Public Class xrBadgeTemplateBase
    Inherits XtraReport

    Protected ReadOnly Detail As New DetailBand()
    Protected ReadOnly xrPictureEmployee As New XRPictureBox()
    Protected ReadOnly xrPictureBoxCompanyLogo As New XRPictureBox()
    Protected ReadOnly lblCompanyLogo As New XRLabel()
    Protected ReadOnly lblCrew As New XRLabel()
    Protected ReadOnly lblFirstName As New XRLabel()
    Protected ReadOnly lblLastName As New XRLabel()
    Protected ReadOnly lblEmployeeNo As New XRLabel()
    Protected ReadOnly xrBarCodeBadgeNo As New XRBarCode()
    Protected ReadOnly lblBadgeNo As New XRLabel()
    Protected ReadOnly lblFoodEligible As New XRLabel()

    ''' <summary>
    ''' Each flag counts only when it is exactly "1": strUseCompanyName shows the company name
    ''' instead of the logo, strFoodEligible shows the meal mark. The crew line starts hidden.
    ''' </summary>
    Protected Sub New(ByVal strUseCompanyName As String, Optional ByVal strFoodEligible As String = "")
        MyBase.New()
        Me.DataMember = "dtBadge"
        Me.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        Me.PaperKind = System.Drawing.Printing.PaperKind.Custom
        Me.PageWidth = 318
        Me.PageHeight = 200
        Me.Font = New Font("Microsoft Sans Serif", 9.75!, FontStyle.Bold)
        Me.Detail.HeightF = 200.0!

        Place(xrPictureEmployee, 5, 5, 85, 105, "ImageUrl", "EmployeeImage")
        xrPictureEmployee.Sizing = ImageSizeMode.ZoomImage
        Place(lblEmployeeNo, 5, 112, 85, 18, "Text", "EmployeeNo")
        Place(lblFoodEligible, 20, 172, 55, 20, "", "")
        lblFoodEligible.Text = "MEAL"
        lblFoodEligible.Borders = BorderSide.All
        lblFoodEligible.Visible = (strFoodEligible = "1")

        Place(xrPictureBoxCompanyLogo, 95, 5, 218, 40, "ImageUrl", "CompanyLogoImage")
        xrPictureBoxCompanyLogo.Sizing = ImageSizeMode.ZoomImage
        Place(lblCompanyLogo, 95, 5, 218, 40, "Text", "CompanyName")
        lblCompanyLogo.Font = New Font("Microsoft Sans Serif", 12.0!, FontStyle.Bold)
        ' The name label and the logo picture share one spot, so exactly one is shown.
        lblCompanyLogo.Visible = (strUseCompanyName = "1")
        xrPictureBoxCompanyLogo.Visible = Not lblCompanyLogo.Visible

        Place(lblCrew, 95, 47, 218, 16, "Text", "strCrew")
        lblCrew.Font = New Font("Microsoft Sans Serif", 8.0!, FontStyle.Bold)
        lblCrew.Visible = False
        Place(lblFirstName, 95, 65, 218, 18, "Text", "FirstNameMiddleName")
        Place(lblLastName, 95, 83, 218, 18, "Text", "LastName")

        Place(xrBarCodeBadgeNo, 95, 105, 218, 55, "Text", "BadgeNo")
        xrBarCodeBadgeNo.Symbology = New Code39Generator() With {.CalcCheckSum = False, .WideNarrowRatio = 3.0!}
        xrBarCodeBadgeNo.Alignment = TextAlignment.TopCenter
        xrBarCodeBadgeNo.AutoModule = True
        xrBarCodeBadgeNo.ShowText = False
        Place(lblBadgeNo, 95, 162, 218, 18, "Text", "BadgeNo")

        Me.Bands.Add(Me.Detail)
    End Sub

    ''' <summary>Puts a control on the card, bound to a dtBadge column unless strProperty is blank.</summary>
    Protected Sub Place(ByVal ctl As XRControl, ByVal x As Single, ByVal y As Single, ByVal sngWidth As Single, ByVal sngHeight As Single, ByVal strProperty As String, ByVal strColumn As String)
        ctl.LocationF = New PointF(x, y)
        ctl.SizeF = New SizeF(sngWidth, sngHeight)
        ctl.TextAlignment = TextAlignment.MiddleCenter
        If strProperty <> "" Then ctl.DataBindings.Add(New XRBinding(strProperty, Nothing, "dtBadge." & strColumn))
        Me.Detail.Controls.Add(ctl)
    End Sub

End Class
