' The host's part of the ERP and no more: logs in the user named in App.config, fills the
' session and opens the form named on the command line (the quote list when none is named).
Imports System.Configuration

Public Module Host
    Public Sub Main(args As String())
        Oturum(ConfigurationManager.ConnectionStrings("Obredex").ConnectionString, ConfigurationManager.AppSettings("KulKod"))
        Application.Run(FormAc(If(args.Length > 0, args(0), "")))
    End Sub

    ''' <summary>Logs the user in and fills ObredexCommon.Islemler as the ERP's main program does.</summary>
    Public Sub Oturum(baglanti As String, kulKod As String)
        ObredexCommon.Islemler.ApplicationName = "DalneLor"
        ObredexCommon.Islemler.MasterName = ConfigurationManager.AppSettings("MasterName")
        ObredexCommon.Islemler.SirketName = ConfigurationManager.AppSettings("SirketName")
        ObredexCommon.Islemler.Donem = Now.Year.ToString
        ObredexCommon.Islemler.LayoutPath = IO.Path.Combine(IO.Path.GetTempPath(), "DalneLor", "Layout")
        ObredexCommon.Islemler.ApplicationServerPath = ConfigurationManager.AppSettings("ApplicationServerPath")
        ObredexCommon.Islemler.Config(0).MdlUrun = True
        ObredexCommon.Islemler.Giris(baglanti, kulKod)
    End Sub

    Public Function FormAc(ad As String) As Form
        Select Case ad
            Case "FrmTeklif" : Return New DalneLor.FrmTeklif
            Case "FrmTeklifKalList" : Return New DalneLor.FrmTeklifKalList(ObredexCommon.Obredex.Enums.Moduller.MakineTeklif)
            Case "FrmEtiket" : Return New DalneLor.FrmEtiket
            Case Else : Return New DalneLor.FrmListTeklif(False)
        End Select
    End Function
End Module
