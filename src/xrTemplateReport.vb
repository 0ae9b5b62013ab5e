Imports DevExpress.XtraReports.UI

''' <summary>
''' Badge layout list (frmReportTemplateNew): the ID, name and description of each layout of
''' dtTemplateReport with its sample picture (strUrlImage).
''' </summary>
Public Class xrTemplateReport
    Inherits xrListReport

    Public Sub New()
        MyBase.New("Badge Report Templates", False, 100.0!)
        Me.DataMember = "dtTemplateReport"
        Dim picSample As New XRPictureBox()
        picSample.LocationF = New PointF(0, 2)
        picSample.SizeF = New SizeF(150, 96)
        picSample.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
        picSample.DataBindings.Add(New XRBinding("ImageUrl", Nothing, "strUrlImage"))
        AddColumn("Sample", picSample, 150)
        AddColumn("ID", "strID", 60)
        AddColumn("Name", "strName", 150)
        AddColumn("Description", "strDescription", 390)
    End Sub

End Class
