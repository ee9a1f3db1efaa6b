' Stand-in for DevExpress reporting: ShowPreview and a modeless preview window that lists each page's contents and shows its pictures.
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraPrinting

Namespace DevExpress.XtraReports.UI
    Public Module XtraReportPreviewExtensions
        ''' <summary>Creates the document if it has no pages yet, opens a ReportPreviewForm and returns at once.</summary>
        <Extension>
        Public Sub ShowPreview(report As XtraReport)
            If report.Pages.Count = 0 Then report.CreateDocument()
            Dim form As New ReportPreviewForm(report)
            form.Show()
        End Sub
    End Module

    ''' <summary>The preview window; tests find it in Application.OpenForms and read Report.Pages or Listing.</summary>
    Public Class ReportPreviewForm
        Inherits Form

        Public ReadOnly Property Report As XtraReport
        ''' <summary>One line per page, then one indented line per text, picture, PDF and the watermark.</summary>
        Public ReadOnly Property Listing As New ListBox With {.Dock = DockStyle.Fill}
        ''' <summary>The pictures of all pages, in their order.</summary>
        Public ReadOnly Property Pictures As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 140, .AutoScroll = True}

        Public Sub New(report As XtraReport)
            Me.Report = report
            Text = "Print Preview"
            Size = New Size(700, 600)
            Controls.Add(Listing)
            Controls.Add(Pictures)
            For i = 0 To report.Pages.Count - 1
                Dim page As Page = report.Pages(i)
                Listing.Items.Add("Page " & (i + 1) & ": " & If(page.Report Is Nothing, "", page.Report.GetType().Name))
                For Each item In page.Items
                    If item.Text IsNot Nothing Then Listing.Items.Add("  text: " & item.Text.Replace(vbLf, " ").Trim())
                    If item.Image IsNot Nothing Then
                        Listing.Items.Add("  image: " & item.ControlName & " " & item.Image.Width & "x" & item.Image.Height & " " & item.ImageUrl)
                        ' Drawn as 32-bit ARGB: Mono's drawing shows nothing of some 24-bit RGB PNG files.
                        Pictures.Controls.Add(New PictureBox With {.Image = New Bitmap(item.Image), .Size = New Size(160, 120), .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle})
                    End If
                    If item.Svg IsNot Nothing Then Listing.Items.Add("  image: " & item.ControlName & " svg")
                    If Not String.IsNullOrEmpty(item.PdfSource) Then Listing.Items.Add("  pdf: " & item.PdfSource)
                Next
                If page.Watermark IsNot Nothing Then Listing.Items.Add("  watermark: " & page.Watermark.ToString())
            Next
        End Sub
    End Class
End Namespace
