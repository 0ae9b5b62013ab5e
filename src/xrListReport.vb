Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.Parameters
Imports DevExpress.XtraPrinting

''' <summary>
''' A plain list report: a title and parameter lines in the report header, column captions in the
''' page header and one detail row per data row. Sizes are hundredths of an inch.
''' </summary>
Public Class xrListReport
    Inherits XtraReport

    Protected ReadOnly ReportHeader As New ReportHeaderBand()
    Protected ReadOnly PageHeader As New PageHeaderBand()
    Protected ReadOnly Detail As New DetailBand()
    Private sngNextX As Single

    Protected Sub New(ByVal strTitle As String, ByVal blnLandscape As Boolean, ByVal sngRowHeight As Single)
        MyBase.New()
        Me.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Me.Landscape = blnLandscape
        Me.Margins = New System.Drawing.Printing.Margins(50, 50, 50, 50)
        Me.Font = New Font("Arial", 8.0!)

        Me.ReportHeader.HeightF = 35.0!
        Me.ReportHeader.Controls.Add(NewLabel(strTitle, 0, 0, Me.PageWidth - 100, 30, New Font("Arial", 14.0!, FontStyle.Bold)))
        Me.PageHeader.HeightF = 22.0!
        Me.Detail.HeightF = sngRowHeight
        Me.Bands.AddRange(New Band() {Me.ReportHeader, Me.PageHeader, Me.Detail})
    End Sub

    Private Shared Function NewLabel(ByVal strText As String, ByVal x As Single, ByVal y As Single, ByVal sngWidth As Single, ByVal sngHeight As Single, ByVal objFont As Font) As XRLabel
        Dim lbl As New XRLabel()
        lbl.Text = strText
        lbl.LocationF = New PointF(x, y)
        lbl.SizeF = New SizeF(sngWidth, sngHeight)
        lbl.Padding = New PaddingInfo(2, 2, 0, 0, 100.0!)
        lbl.TextAlignment = TextAlignment.MiddleLeft
        If objFont IsNot Nothing Then lbl.Font = objFont
        Return lbl
    End Function

    ''' <summary>A report parameter the caller fills, shown on its own line under the title.</summary>
    Protected Sub AddParameterLine(ByVal strName As String)
        Me.Parameters.Add(New Parameter() With {.Name = strName, .Value = ""})
        Me.ReportHeader.Controls.Add(NewLabel("[Parameters." & strName & "]", 0, Me.ReportHeader.HeightF, Me.PageWidth - 100, 20, New Font("Arial", 9.0!)))
        Me.ReportHeader.HeightF += 20.0!
    End Sub

    ''' <summary>A column: its caption in the page header and the bound field in the detail row.</summary>
    Protected Sub AddColumn(ByVal strCaption As String, ByVal strField As String, ByVal sngWidth As Single)
        Dim lblField As XRLabel = NewLabel("", 0, 0, sngWidth, Me.Detail.HeightF, Nothing)
        lblField.DataBindings.Add(New XRBinding("Text", Nothing, strField))
        AddColumn(strCaption, lblField, sngWidth)
    End Sub

    ''' <summary>A column showing a control of the detail row, placed at the column's left edge.</summary>
    Protected Sub AddColumn(ByVal strCaption As String, ByVal ctlField As XRControl, ByVal sngWidth As Single)
        Dim lblCaption As XRLabel = NewLabel(strCaption, sngNextX, 0, sngWidth, 22, New Font("Arial", 8.0!, FontStyle.Bold))
        lblCaption.Borders = BorderSide.Bottom
        Me.PageHeader.Controls.Add(lblCaption)
        ctlField.LocationF = New PointF(sngNextX, ctlField.LocationF.Y)
        Me.Detail.Controls.Add(ctlField)
        sngNextX += sngWidth
    End Sub

End Class
