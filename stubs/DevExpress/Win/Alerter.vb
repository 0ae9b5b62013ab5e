' Stand-in for DevExpress.XtraBars.Alerter.AlertControl: a small window in the lower right
' corner of the screen with a caption and a text, which closes by itself after a few seconds
' (or when clicked).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevExpress.XtraBars.Alerter

    Public Class AlertControl
        Inherits Component

        Private Const AutoCloseMilliseconds As Integer = 5000

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>Shows the alert on the screen of the owner form.</summary>
        Public Sub Show(ByVal owner As Form, ByVal caption As String, ByVal text As String)
            Dim frm As New AlertForm(caption, text)
            Dim rctArea As Rectangle = If(owner IsNot Nothing, Screen.FromControl(owner), Screen.PrimaryScreen).WorkingArea
            frm.Location = New Point(rctArea.Right - frm.Width - 8, rctArea.Bottom - frm.Height - 8)
            Dim tmr As New Timer() With {.Interval = AutoCloseMilliseconds}
            AddHandler tmr.Tick, Sub(sender, e)
                                     tmr.Dispose()
                                     frm.Close()
                                 End Sub
            AddHandler frm.FormClosed, Sub(sender, e) tmr.Dispose()
            frm.Show()
            tmr.Start()
        End Sub

        Private Class AlertForm
            Inherits Form

            Public Sub New(ByVal strCaption As String, ByVal strText As String)
                FormBorderStyle = FormBorderStyle.FixedSingle
                ControlBox = False
                ShowInTaskbar = False
                TopMost = True
                StartPosition = FormStartPosition.Manual
                BackColor = SystemColors.Info
                Size = New Size(320, 100)
                Dim lblText As New Label() With {.Text = strText, .Dock = DockStyle.Fill, .Padding = New Padding(8, 4, 8, 4)}
                Dim lblCaption As New Label() With {.Text = strCaption, .Dock = DockStyle.Top, .Height = 26,
                    .Padding = New Padding(8, 6, 8, 0), .Font = New Font(Font, FontStyle.Bold)}
                Controls.Add(lblText)
                Controls.Add(lblCaption)
                For Each ctl As Control In Controls
                    AddHandler ctl.Click, Sub(sender, e) Close()
                Next
                AddHandler Click, Sub(sender, e) Close()
            End Sub

            Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
                Get
                    Return True
                End Get
            End Property
        End Class
    End Class

End Namespace
