' Stand-in for the ERP library ObredexCommon: message boxes (with hooks that let tests run without a box) and number formats of grid columns.
Namespace ObredexCommon.Obredex.Editors

    ''' <summary>
    ''' The ERP's message boxes, titled with the application name. Every text shown is added to Log.
    ''' Sor takes its answer from Answers while it holds any; otherwise Silent answers OK without a
    ''' box, and only a non-silent run shows one.
    ''' </summary>
    Public Class Messages
        Public Shared Property Silent As Boolean
        Public Shared ReadOnly Property Log As New List(Of String)
        Public Shared ReadOnly Property Answers As New Queue(Of DialogResult)

        Private ReadOnly Baslik As String

        Public ReadOnly Property AskSave As String = "Kaydetmek istediğinizden emin misiniz ?"
        Public ReadOnly Property AskCloseSave As String = "Ekrandaki bilgiler kaydedilmedi." & vbCrLf & "Yine de kapatmak istediğinizden emin misiniz ?"
        Public ReadOnly Property AskNew As String = "Ekrandaki bilgiler kaydedilmedi." & vbCrLf & "Yeni kayda geçmek istediğinizden emin misiniz ?"
        Public ReadOnly Property AskDelete As String = "Kaydı silmek istediğinizden emin misiniz ?"
        Public ReadOnly Property AskAdd As String = "Ekrandaki bilgiler kaydedilmedi." & vbCrLf & "Seçilen kaydı yüklemek istediğinizden emin misiniz ?"
        Public ReadOnly Property AskSaveAs As String = "Ekrandaki bilgiler kaydedilmedi." & vbCrLf & "Farklı kaydetmek istediğinizden emin misiniz ?"
        Public ReadOnly Property Deleted As String = "Kayıt silindi."

        Public Sub New(appName As String)
            Baslik = If(appName, "")
        End Sub

        Public Sub Hata(ex As Exception)
            Goster(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Public Sub Hata(metin As String)
            Goster(metin, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        ''' <summary>uyari True shows a warning, False a piece of information.</summary>
        Public Sub Mesaj(metin As String, Optional uyari As Boolean = False)
            Goster(metin, MessageBoxButtons.OK, If(uyari, MessageBoxIcon.Warning, MessageBoxIcon.Information))
        End Sub

        ''' <summary>Asks with OK and Cancel; uyari True shows the question as a warning.</summary>
        Public Function Sor(metin As String, Optional uyari As Boolean = False) As DialogResult
            Return Goster(metin, MessageBoxButtons.OKCancel, If(uyari, MessageBoxIcon.Warning, MessageBoxIcon.Question))
        End Function

        Private Function Goster(metin As String, dugmeler As MessageBoxButtons, simge As MessageBoxIcon) As DialogResult
            Log.Add(metin)
            If dugmeler = MessageBoxButtons.OKCancel AndAlso Answers.Count > 0 Then Return Answers.Dequeue()
            If Silent Then Return DialogResult.OK
            Return MessageBox.Show(metin, Baslik, dugmeler, simge)
        End Function
    End Class

    ''' <summary>Number formats of grid columns.</summary>
    Public Class HaneBoy
        Public Enum ButtonType
            None
        End Enum

        ''' <summary>Prices show two decimals; quantities up to two, without trailing zeros.</summary>
        Public Shared Sub Column(kolon As DevExpress.XtraGrid.Columns.GridColumn, hane As Global.ObredexResources.Enums.HaneBoy, dugme As ButtonType)
            kolon.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
            kolon.DisplayFormat.FormatString = If(hane = Global.ObredexResources.Enums.HaneBoy.Fiyat, "n2", "#,##0.##")
        End Sub
    End Class
End Namespace

Namespace ObredexResources.Enums
    ''' <summary>Kinds of numbers whose decimals the ERP fixes.</summary>
    Public Enum HaneBoy
        Fiyat
        Miktar
    End Enum
End Namespace
