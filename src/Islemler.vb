' Builds a printable offer for one offer record and opens it in a DevExpress preview. TeklifYazdir
' reads the offer header and lines from SQL Server and adds rounded price columns. It then merges
' the offer, price and machine reports with optional PDF pages into one document. The stock code
' on the first line decides everything that depends on the machine: GetMachineReportConfig maps it
' to a machine type and a folder under ApplicationServerPath, and the path helpers probe that
' folder for pictures, measurement PDFs and watermark images, falling back to shared folders or a
' default path. GetOzellikBaslik turns the same code into the heading used to load the machine's
' feature rows. TeklifYazdir closes, reopens and closes the module-level Baglan connection on
' every call.
Imports System.Data.SqlClient
Imports ObredexCommon.Obredex.Editors
Imports ObredexCommon
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Module Islemler
    ''' <summary>
    ''' A separate connection object built from the shared command's connection string. TeklifYazdir
    ''' is its only user in this module: it closes the connection if open, reopens it, and closes it
    ''' again on both the success and the error path.
    ''' </summary>
    Public Baglan As New SqlConnection(ObredexCommon.Islemler.Command.Connection.ConnectionString)
    ''' <summary>
    ''' The Catch at the end of TeklifYazdir routes every exception through Msg.Hata instead of
    ''' letting it escape.
    ''' </summary>
    Public Msg As New Messages(ObredexCommon.Islemler.ApplicationName)
    Public YetkiTeklif As Boolean = True
    ''' <summary>
    ''' These fields take their values from ObredexCommon.Islemler once, when the module is first
    ''' used. A later reassignment in ObredexCommon.Islemler is not seen through them.
    ''' </summary>
    Public MasterName As String = ObredexCommon.Islemler.MasterName
    Public SirketName As String = ObredexCommon.Islemler.SirketName
    ''' <summary>
    ''' TeklifYazdir does not use this shared command; it builds its own SqlCommand on Baglan.
    ''' </summary>
    Public Command As SqlCommand = ObredexCommon.Islemler.Command
    Public ApplicationName As String = ObredexCommon.Islemler.ApplicationName
    Public KulKod As String = ObredexCommon.Islemler.KulKod
    Public KulInfo As KullaniciBilgi = ObredexCommon.Islemler.KulInfo
    Public KulSevNo As Integer = ObredexCommon.Islemler.KulSevNo
    Public LayoutPath As String = ObredexCommon.Islemler.LayoutPath
    Public DtPlasiyerler As DataTable = ObredexCommon.Islemler.DtPlasiyerler
    Public Ozellikler As SirketOzellik = ObredexCommon.Islemler.Ozellikler
    ''' <summary>
    ''' Pairs the key that picks the machine report class and lookup rules (MachineType) with the
    ''' subfolder under the offer root that holds that machine's files (FolderName). Several
    ''' FolderName values share one MachineType.
    ''' </summary>
    Private Structure MachineReportConfig
        Property MachineType As String
        Property FolderName As String
    End Structure
    ''' <summary>
    ''' Rounds to the nearest multiple of 5, with halves going away from zero. For example, 12.4 / 5
    ''' = 2.48 rounds to 2 and gives 10, while 12.5 / 5 = 2.5 rounds to 3 and gives 15.
    ''' </summary>
    Private Function RoundToFive(value As Decimal) As Decimal
        Return Math.Round(value / 5D, 0, MidpointRounding.AwayFromZero) * 5D
    End Function
    ''' <summary>
    ''' Keeps the multiple of 5 only when it is within 1 of the original; otherwise it falls back to
    ''' the nearest whole number. For 9.5, RoundToFive gives 10, which is 0.5 away, so 10 is
    ''' returned. For 12, RoundToFive gives 10, which is 2 away, so 12 is returned.
    ''' </summary>
    Private Function RoundReportDiscount(value As Decimal) As Decimal
        Dim rounded = RoundToFive(value)
        If Math.Abs(rounded - value) > 1D Then
            Return Math.Round(value, 0, MidpointRounding.AwayFromZero)
        End If
        Return rounded
    End Function
    ''' <summary>
    ''' Works on a copy so that the raw table, which TeklifYazdir binds to the offer report, keeps
    ''' its unrounded values; only the price report gets the three extra columns. The source must
    ''' contain TEKHARFIYAT, TEKHARISKYUZ1 and TEKHARTUTAR.
    ''' </summary>
    Private Function PreparePriceReportData(source As DataTable) As DataTable
        Dim reportTable As DataTable = source.Copy()
        reportTable.Columns.Add("RAPORFIYAT", GetType(Decimal))
        reportTable.Columns.Add("RAPORISKONTO", GetType(Decimal))
        reportTable.Columns.Add("RAPORTUTAR", GetType(Decimal))
        ' A null source value leaves the matching report column DBNull. A value that
        ' Convert.ToDecimal cannot read throws, and the exception reaches TeklifYazdir's Catch.
        For Each row As DataRow In reportTable.Rows
            If Not row.IsNull("TEKHARFIYAT") Then
                row("RAPORFIYAT") = RoundToFive(Convert.ToDecimal(row("TEKHARFIYAT")))
            End If
            If Not row.IsNull("TEKHARISKYUZ1") Then
                row("RAPORISKONTO") = RoundReportDiscount(Convert.ToDecimal(row("TEKHARISKYUZ1")))
            End If
            If Not row.IsNull("TEKHARTUTAR") Then
                row("RAPORTUTAR") = RoundToFive(Convert.ToDecimal(row("TEKHARTUTAR")))
            End If
        Next
        Return reportTable
    End Function
    ''' <summary>
    ''' Returns False for Nothing. Surrounding spaces and letter case are ignored, so " dbr-ds-2510"
    ''' counts as a D-series code.
    ''' </summary>
    Private Function IsSurfacerDSeriesStockCode(stkKod As String) As Boolean
        Return (If(stkKod, String.Empty)).Trim().ToUpperInvariant().StartsWith("DBR-DS-")
    End Function
    Private Function GetMachineReportConfig(stkKod As String) As MachineReportConfig
        Dim normalizedStkKod As String = (If(stkKod, String.Empty)).Trim().ToUpperInvariant()

        ' Select Case True takes the first case that is true, so order matters: the DBR-DS- test
        ' runs before the 300S test, which runs before the general DBR prefix. For example,
        ' "DBR-SS-3013" reaches the 300 S folder, and "DBR-2565-MV" reaches the plain DBR folder.
        Select Case True
            Case normalizedStkKod.StartsWith("LDBR")
                Return New MachineReportConfig With {.MachineType = "M1Lite", .FolderName = "M1 Lite"}
            Case normalizedStkKod.StartsWith("LVL")
                Return New MachineReportConfig With {.MachineType = "Leveltech", .FolderName = "Leveltech"}
            Case normalizedStkKod.StartsWith("BVL")
                Return New MachineReportConfig With {.MachineType = "BevelWizard", .FolderName = "Bevel Wizard"}
            Case IsSurfacerDSeriesStockCode(normalizedStkKod)
                Return New MachineReportConfig With {.MachineType = "Surfacer", .FolderName = "Surfacer D Series"}
            Case normalizedStkKod.Contains("300S") OrElse normalizedStkKod.Contains("300 S") OrElse normalizedStkKod.StartsWith("DBR-SS-")
                Return New MachineReportConfig With {.MachineType = "Surfacer", .FolderName = "Surfacer 300 S Series"}
            Case normalizedStkKod.StartsWith("DBR")
                Return New MachineReportConfig With {.MachineType = "Surfacer", .FolderName = "Surfacer"}
            ' Unknown or empty codes get the same result as DBR codes. Every call therefore yields
            ' one of the four machine types, and TeklifYazdir relies on that when it picks a
            ' report class.
            Case Else
                Return New MachineReportConfig With {.MachineType = "Surfacer", .FolderName = "Surfacer"}
        End Select
    End Function
    ''' <summary>
    ''' The folder is not checked for existence here; probing happens in the helpers that receive
    ''' this base path.
    ''' </summary>
    Private Function GetMachineBasePath(folderName As String) As String
        ' For example, "Leveltech" becomes <ApplicationServerPath>\ObredexTeklif\Leveltech.
        Return IO.Path.Combine(ObredexCommon.Islemler.ApplicationServerPath, "ObredexTeklif", folderName)
    End Function
    ''' <summary>
    ''' The argument order is the priority order. Blank entries are skipped, and String.Empty means
    ''' no candidate exists on disk.
    ''' </summary>
    Private Function GetFirstExistingPath(ParamArray paths As String()) As String
        For Each candidate In paths
            If Not String.IsNullOrWhiteSpace(candidate) AndAlso IO.File.Exists(candidate) Then
                Return candidate
            End If
        Next

        Return String.Empty
    End Function
    ''' <summary>
    ''' Lookup order is the machine folder, then the shared ObredexTeklif root, then the Surfacer
    ''' folder as a last resort.
    ''' </summary>
    Private Function GetTeklifAssetPath(machineBasePath As String, fileName As String) As String
        ' Returns String.Empty when the file is in none of the three folders. ApplyReportWatermark
        ' and the File.Exists checks in TeklifYazdir both treat that as "no image".
        Return GetFirstExistingPath(
            IO.Path.Combine(machineBasePath, fileName),
            IO.Path.Combine(ObredexCommon.Islemler.ApplicationServerPath, "ObredexTeklif", fileName),
            IO.Path.Combine(ObredexCommon.Islemler.ApplicationServerPath, "ObredexTeklif", "Surfacer", fileName)
        )
    End Function
    ''' <summary>
    ''' Does nothing for a missing report or a missing file. Otherwise it gives every watermark on
    ''' the report the same image, scaling and behind-content settings before the report's document
    ''' is created.
    ''' </summary>
    Private Sub ApplyReportWatermark(report As XtraReport, imagePath As String)
        If report Is Nothing OrElse String.IsNullOrWhiteSpace(imagePath) OrElse Not IO.File.Exists(imagePath) Then
            Return
        End If

        ' The image is read from an in-memory copy of the file's bytes, so no file handle stays
        ' open on imagePath while the report is in use.
        Dim watermarkBitmap As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(imagePath)))
        Dim watermarkSource As DevExpress.XtraPrinting.Drawing.ImageSource =
            New DevExpress.XtraPrinting.Drawing.ImageSource(watermarkBitmap)

        ' Ensures at least one watermark exists, so the loop below always has something to apply
        ' the image to.
        If report.Watermarks.Count = 0 Then
            report.Watermarks.Add(New DevExpress.XtraPrinting.Drawing.Watermark())
        End If

        For Each watermark In report.Watermarks
            watermark.ImageSource = watermarkSource
            watermark.ImageViewMode = DevExpress.XtraPrinting.Drawing.ImageViewMode.Zoom
            watermark.ImageTransparency = 200
            watermark.ShowBehind = True
        Next
    End Sub
    ''' <summary>
    ''' Returns "8010" if the code contains 8010 (even if it also contains 8030), then "8030", and
    ''' otherwise String.Empty. FindImageByToken treats an empty result as "no search".
    ''' </summary>
    Private Function GetBevelWizardSeries(stkKod As String) As String
        Dim normalizedStkKod As String = (If(stkKod, String.Empty)).Trim().ToUpperInvariant()

        If normalizedStkKod.Contains("8010") Then
            Return "8010"
        ElseIf normalizedStkKod.Contains("8030") Then
            Return "8030"
        End If

        Return String.Empty
    End Function
    ''' <summary>
    ''' Returns the first PNG in the top level of basePath\folderName, in the order of the directory
    ''' listing, whose name contains token case-insensitively. It returns String.Empty for a blank
    ''' token or a missing folder.
    ''' </summary>
    Private Function FindImageByToken(basePath As String, folderName As String, token As String, Optional suffix As String = "") As String
        Dim imageFolder As String = IO.Path.Combine(basePath, folderName)

        If String.IsNullOrWhiteSpace(token) OrElse Not IO.Directory.Exists(imageFolder) Then
            Return String.Empty
        End If

        For Each filePath In IO.Directory.GetFiles(imageFolder, "*.png", IO.SearchOption.TopDirectoryOnly)
            Dim fileName As String = IO.Path.GetFileName(filePath)
            Dim hasToken As Boolean = fileName.IndexOf(token, StringComparison.OrdinalIgnoreCase) >= 0
            ' An empty suffix accepts any matching PNG. With suffix "-1", "BVL-8010-A-1.png"
            ' matches but "BVL-8010-A-2.png" does not.
            Dim hasSuffix As Boolean = String.IsNullOrEmpty(suffix) OrElse fileName.EndsWith(suffix & ".png", StringComparison.OrdinalIgnoreCase)

            If hasToken AndAlso hasSuffix Then
                Return filePath
            End If
        Next

        Return String.Empty
    End Function
    ''' <summary>
    ''' Checks 2510, then 3013, then either spelling of 300S, and returns the first token found. The
    ''' 300S spellings collapse to "300S" so a file search can use a single token.
    ''' </summary>
    Private Function GetSurfacerModelToken(stkKod As String) As String
        Dim normalizedStkKod As String = (If(stkKod, String.Empty)).Trim().ToUpperInvariant()

        If normalizedStkKod.Contains("2510") Then
            Return "2510"
        ElseIf normalizedStkKod.Contains("3013") Then
            Return "3013"
        ElseIf normalizedStkKod.Contains("300S") OrElse normalizedStkKod.Contains("300 S") Then
            Return "300S"
        End If

        Return String.Empty
    End Function
    ''' <summary>
    ''' True only when the last folder of basePath is one of the two series folders that
    ''' GetMachineReportConfig returns for DBR-DS- codes and 300 S codes. GetMachineImageUrl uses it
    ''' to switch on the fuzzier image search.
    ''' </summary>
    Private Function IsSharedSurfacerSeriesFolder(basePath As String) As Boolean
        ' Trailing separators are trimmed first; otherwise GetFileName would return an empty name
        ' for a path ending in a backslash.
        Dim folderName As String = IO.Path.GetFileName((If(basePath, String.Empty)).TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar))
        Return folderName.Equals("Surfacer D Series", StringComparison.OrdinalIgnoreCase) OrElse
               folderName.Equals("Surfacer 300 S Series", StringComparison.OrdinalIgnoreCase)
    End Function
    ''' <summary>
    ''' Searches the Ölçüler subfolder. Every language-specific name is tried before any plain name.
    ''' For language "tr" and names "D2510-MV", "2510", the order is D2510-MV-tr.pdf, 2510-tr.pdf,
    ''' D2510-MV.pdf, then 2510.pdf. Returns String.Empty if none exists.
    ''' </summary>
    Private Function GetLocalizedPdfPath(basePath As String, languageCode As String, ParamArray baseNames As String()) As String
        Dim olcuFolder As String = IO.Path.Combine(basePath, "Ölçüler")
        Dim normalizedLanguageCode As String = (If(languageCode, String.Empty)).Trim().ToLowerInvariant()
        Dim candidates As New List(Of String)

        For Each baseName In baseNames
            ' A blank language code skips this pass entirely, so only the plain names are tried.
            If Not String.IsNullOrWhiteSpace(baseName) AndAlso normalizedLanguageCode <> String.Empty Then
                candidates.Add(IO.Path.Combine(olcuFolder, baseName.Trim() & "-" & normalizedLanguageCode & ".pdf"))
            End If
        Next

        For Each baseName In baseNames
            If Not String.IsNullOrWhiteSpace(baseName) Then
                candidates.Add(IO.Path.Combine(olcuFolder, baseName.Trim() & ".pdf"))
            End If
        Next

        Return GetFirstExistingPath(candidates.ToArray())
    End Function
    ''' <summary>
    ''' Builds two candidates: the exact stock code (trimmed, original case) and the model code
    ''' (uppercased, with the prefix stripped), each followed by the suffix and ".png". Only the BVL
    ''' type and the two shared series folders probe the disk. Every other case returns the exact
    ''' path unchecked.
    ''' </summary>
    Private Function GetMachineImageUrl(machineType As String, basePath As String, folderName As String, stkKod As String, Optional suffix As String = "") As String
        Dim normalizedStkKod As String = (If(stkKod, String.Empty)).Trim()
        Dim modelCode As String = GetMachineModelCode(machineType, normalizedStkKod)
        Dim exactImagePath As String = IO.Path.Combine(basePath, folderName, normalizedStkKod & suffix & ".png")
        Dim modelImagePath As String = IO.Path.Combine(basePath, folderName, modelCode & suffix & ".png")

        ' For the BVL type, a file carrying the series token (8010 or 8030) wins over the exact
        ' and model names. When the series is empty, FindImageByToken returns String.Empty at
        ' once.
        If machineType = "BevelWizard" Then
            Dim seriesImage As String = FindImageByToken(basePath, folderName, GetBevelWizardSeries(normalizedStkKod), suffix)

            If seriesImage <> String.Empty Then
                Return seriesImage
            End If

            Dim existingBevelImage As String = GetFirstExistingPath(exactImagePath, modelImagePath)
            If existingBevelImage <> String.Empty Then
                Return existingBevelImage
            End If
        End If

        ' In the shared series folders, the exact and model names are tried first, then any PNG
        ' containing the model token, so one picture can serve several stock codes of a series.
        If machineType = "Surfacer" AndAlso IsSharedSurfacerSeriesFolder(basePath) Then
            Dim existingSurfacerImage As String = GetFirstExistingPath(exactImagePath, modelImagePath)
            If existingSurfacerImage <> String.Empty Then
                Return existingSurfacerImage
            End If

            Dim surfacerFallback As String = FindImageByToken(basePath, folderName, GetSurfacerModelToken(normalizedStkKod), suffix)
            If surfacerFallback <> String.Empty Then
                Return surfacerFallback
            End If

            ' As a last resort for part pictures in the shared folders, any 2510 part picture with
            ' the wanted suffix is used, even for 3013 or 300S codes.
            If folderName.Equals("Parçalar", StringComparison.OrdinalIgnoreCase) Then
                Dim genericSurfacerPartImage As String = FindImageByToken(basePath, folderName, "2510", suffix)
                If genericSurfacerPartImage <> String.Empty Then
                    Return genericSurfacerPartImage
                End If
            End If
        End If

        ' The fallback may name a file that does not exist. Callers assign it straight to
        ' ImageUrl, and GetM1LiteMainImageUrl passes it through GetFirstExistingPath.
        Return exactImagePath
    End Function
    ''' <summary>
    ''' Tries the Makine folder with the code as given and with spaces removed, then the
    ''' LDBR-prefixed model code in both forms, then the Makineler folder. For "LDBR-H2 500", the
    ''' candidates include Makine\LDBR-H2 500.png and Makine\LDBR-H2500.png, with model code "H2
    ''' 500" and compact model code "H2500".
    ''' </summary>
    Private Function GetM1LiteMainImageUrl(basePath As String, stkKod As String) As String
        Dim normalizedStkKod As String = (If(stkKod, String.Empty)).Trim()
        Dim modelCode As String = GetMachineModelCode("M1Lite", normalizedStkKod)
        Dim compactStkKod As String = normalizedStkKod.Replace(" ", String.Empty)
        Dim compactModelCode As String = modelCode.Replace(" ", String.Empty)
        Dim exactPngPath As String = IO.Path.Combine(basePath, "Makine", normalizedStkKod & ".png")
        Dim compactPngPath As String = IO.Path.Combine(basePath, "Makine", compactStkKod & ".png")
        Dim modelLdbrPngPath As String = IO.Path.Combine(basePath, "Makine", "LDBR-" & modelCode & ".png")
        Dim compactModelLdbrPngPath As String = IO.Path.Combine(basePath, "Makine", "LDBR-" & compactModelCode & ".png")
        ' For this machine type, GetMachineImageUrl does not probe the disk, so these two values
        ' are plain candidate paths that GetFirstExistingPath checks below.
        Dim fallbackExactPath As String = GetMachineImageUrl("M1Lite", basePath, "Makineler", normalizedStkKod)
        Dim fallbackCompactPath As String = GetMachineImageUrl("M1Lite", basePath, "Makineler", compactStkKod)
        Dim existingPngPath As String = GetFirstExistingPath(exactPngPath, compactPngPath, modelLdbrPngPath, compactModelLdbrPngPath, fallbackExactPath, fallbackCompactPath)

        If existingPngPath <> String.Empty Then
            Return existingPngPath
        End If

        ' When nothing exists, the space-free Makine path is returned, so the picture control gets
        ' a predictable path even without a file.
        Return compactPngPath
    End Function
    ''' <summary>
    ''' Picks the picture for sample slot imageIndex (1 to 4 in TeklifYazdir). It prefers alt-N.png
    ''' in the sample folder, trying both spellings of its name, then the part picture named after
    ''' the stock code with suffix "-N", with and without spaces.
    ''' </summary>
    Private Function GetM1LiteSampleImageUrl(basePath As String, stkKod As String, imageIndex As Integer) As String
        Dim sampleImageName As String = "alt-" & imageIndex.ToString() & ".png"
        Dim preferredSampleImagePath As String = IO.Path.Combine(basePath, "numuneler", sampleImageName)
        Dim legacySampleImagePath As String = IO.Path.Combine(basePath, "Numuneler", sampleImageName)
        Dim partImagePath As String = GetMachineImageUrl("M1Lite", basePath, "Parçalar", stkKod, "-" & imageIndex.ToString())
        Dim compactPartImagePath As String = GetMachineImageUrl(
            "M1Lite",
            basePath,
            "Parçalar",
            (If(stkKod, String.Empty)).Replace(" ", String.Empty),
            "-" & imageIndex.ToString()
        )
        Dim existingSampleImagePath As String = GetFirstExistingPath(
            preferredSampleImagePath,
            legacySampleImagePath,
            partImagePath,
            compactPartImagePath
        )

        If existingSampleImagePath <> String.Empty Then
            Return existingSampleImagePath
        End If

        ' If no candidate exists, the lowercase sample path is returned unchecked.
        Return preferredSampleImagePath
    End Function
    ''' <summary>
    ''' Strips the machine prefix only for the three types listed. For example, "lvl-xs10 " becomes
    ''' "XS10". A code without the expected prefix, or any DBR-type code, comes back trimmed and
    ''' uppercased but otherwise whole.
    ''' </summary>
    Private Function GetMachineModelCode(machineType As String, stkKod As String) As String
        Dim normalizedStkKod As String = (If(stkKod, String.Empty)).Trim().ToUpperInvariant()

        Select Case machineType
            Case "M1Lite"
                If normalizedStkKod.StartsWith("LDBR-") Then
                    Return normalizedStkKod.Substring(5)
                End If
            Case "Leveltech"
                If normalizedStkKod.StartsWith("LVL-") Then
                    Return normalizedStkKod.Substring(4)
                End If
            Case "BevelWizard"
                If normalizedStkKod.StartsWith("BVL-") Then
                    Return normalizedStkKod.Substring(4)
                End If
        End Select

        Return normalizedStkKod
    End Function
    ''' <summary>
    ''' Maps a LVL model code to its size group by leading letters. For example, "XS10" gives "XS",
    ''' "XXS5" gives "XXS" and "M20" gives "M". Any other start returns String.Empty, and
    ''' GetOlcuPdfUrl then finds no measurement PDF.
    ''' </summary>
    Private Function GetLeveltechModelGroup(modelCode As String) As String
        Dim normalizedModelCode As String = (If(modelCode, String.Empty)).Trim().ToUpperInvariant()

        If normalizedModelCode.StartsWith("XXS") Then
            Return "XXS"
        ElseIf normalizedModelCode.StartsWith("XS") Then
            Return "XS"
        ElseIf normalizedModelCode.StartsWith("XL") Then
            Return "XL"
        ElseIf normalizedModelCode.StartsWith("L") Then
            Return "L"
        ElseIf normalizedModelCode.StartsWith("M") Then
            Return "M"
        ElseIf normalizedModelCode.StartsWith("S") Then
            Return "S"
        End If

        Return String.Empty
    End Function
    ''' <summary>
    ''' Chooses the base names for the measurement PDF and passes them to GetLocalizedPdfPath.
    ''' String.Empty means no PDF, which TeklifYazdir's File.Exists check turns into a missing
    ''' measurement section. The DBR branch calls Contains on stkKod directly, so it expects a
    ''' non-null code.
    ''' </summary>
    Private Function GetOlcuPdfUrl(machineType As String, basePath As String, stkKod As String, languageCode As String) As String
        Dim modelCode As String = GetMachineModelCode(machineType, stkKod)

        Select Case machineType
            Case "Surfacer"
                ' D-series codes try their own sheet first, then the model sheet, then the shared
                ' 2510-3013 sheet. For example, "DBR-DS-2510-MV" tries D2510-MV, 2510, then
                ' 2510-3013.
                If IsSurfacerDSeriesStockCode(stkKod) AndAlso stkKod.Contains("2510") Then
                    Return GetLocalizedPdfPath(basePath, languageCode, "D2510-MV", "2510", "2510-3013")
                ElseIf IsSurfacerDSeriesStockCode(stkKod) AndAlso stkKod.Contains("3013") Then
                    Return GetLocalizedPdfPath(basePath, languageCode, "D3013-MV", "3013", "2510-3013")
                ElseIf stkKod.Contains("2510") OrElse stkKod.Contains("3013") Then
                    Return GetLocalizedPdfPath(basePath, languageCode, "2510-3013")
                ElseIf stkKod.Contains("2565") OrElse stkKod.Contains("3016") Then
                    Return GetLocalizedPdfPath(basePath, languageCode, "2565-3016")
                End If
            Case "Leveltech"
                Dim leveltechModelGroup As String = GetLeveltechModelGroup(modelCode)
                If leveltechModelGroup <> String.Empty Then
                    Return GetLocalizedPdfPath(basePath, languageCode, leveltechModelGroup)
                End If
            Case "M1Lite"
                ' The model code is tried before the full stock code, so one sheet per model
                ' serves every variant of that model.
                If modelCode <> String.Empty Then
                    Return GetLocalizedPdfPath(basePath, languageCode, modelCode, (If(stkKod, String.Empty)).Trim())
                End If
            Case "BevelWizard"
                ' For the BVL type the series sheet comes first. For "BVL-8030-X" the order is
                ' 8030, 8030-X, BVL-8030-X, each in the localized form before the plain form.
                Dim bevelSeries As String = GetBevelWizardSeries(stkKod)
                If bevelSeries <> String.Empty Then
                    Return GetLocalizedPdfPath(basePath, languageCode, bevelSeries, modelCode, (If(stkKod, String.Empty)).Trim())
                ElseIf modelCode <> String.Empty Then
                    Return GetLocalizedPdfPath(basePath, languageCode, modelCode, (If(stkKod, String.Empty)).Trim())
                End If
        End Select

        Return String.Empty
    End Function
    ''' <summary>
    ''' Returns the STKGENOZBASLIK value that TeklifYazdir uses to load the machine report's feature
    ''' rows. String.Empty selects no rows.
    ''' </summary>
    Private Function GetOzellikBaslik(machineType As String, stkKod As String) As String
        Dim normalizedStkKod As String = (If(stkKod, String.Empty)).Trim().ToUpperInvariant()
        Dim modelCode As String = GetMachineModelCode(machineType, stkKod)

        Select Case machineType
            Case "Surfacer"
                ' A 300S code wins over every other DBR rule; D-series codes come next, and only
                ' then the model-plus-variant rules.
                If normalizedStkKod.Contains("300S") Then
                    Return "300S"
                ElseIf IsSurfacerDSeriesStockCode(normalizedStkKod) AndAlso normalizedStkKod.Contains("2510") Then
                    Return "D2510-MV"
                ElseIf IsSurfacerDSeriesStockCode(normalizedStkKod) AndAlso normalizedStkKod.Contains("3013") Then
                    Return "D3013-MV"
                ElseIf normalizedStkKod.Contains("2510") Then
                    ' "-MV" must be tested before "-M" and "-V", since an -MV code contains both.
                    ' Checked the other way, "DBR-2510-MV" would wrongly give "2510-M". A model
                    ' code with none of the three variants falls through to String.Empty.
                    If normalizedStkKod.Contains("-MV") Then
                        Return "2510-MV"
                    ElseIf normalizedStkKod.Contains("-M") Then
                        Return "2510-M"
                    ElseIf normalizedStkKod.Contains("-V") Then
                        Return "2510-V"
                    End If
                ElseIf normalizedStkKod.Contains("2565") Then
                    If normalizedStkKod.Contains("-MV") Then
                        Return "2565-MV"
                    ElseIf normalizedStkKod.Contains("-M") Then
                        Return "2565-M"
                    ElseIf normalizedStkKod.Contains("-V") Then
                        Return "2565-V"
                    End If
                ElseIf normalizedStkKod.Contains("3013") Then
                    If normalizedStkKod.Contains("-MV") Then
                        Return "3013-MV"
                    ElseIf normalizedStkKod.Contains("-M") Then
                        Return "3013-M"
                    ElseIf normalizedStkKod.Contains("-V") Then
                        Return "3013-V"
                    End If
                ElseIf normalizedStkKod.Contains("3016") Then
                    If normalizedStkKod.Contains("-MV") Then
                        Return "3016-MV"
                    ElseIf normalizedStkKod.Contains("-M") Then
                        Return "3016-M"
                    ElseIf normalizedStkKod.Contains("-V") Then
                        Return "3016-V"
                    End If
                End If
            ' The LVL heading is simply the model code, for example "XS10" for "LVL-XS10".
            Case "Leveltech"
                Return modelCode
            ' The LDBR type always uses one fixed heading, whatever the model.
            Case "M1Lite"
                Return "M1 H2"
            Case "BevelWizard"
                ' A known BVL series maps to its fixed heading. Otherwise the prefix-stripped
                ' model code is used.
                Select Case GetBevelWizardSeries(normalizedStkKod)
                    Case "8010"
                        Return "8010-C-LR"
                    Case "8030"
                        Return "F-8030-L"
                    Case Else
                        Return modelCode
                End Select
        End Select

        Return String.Empty
    End Function
    ''' <summary>
    ''' Loads offer id, builds the machine-specific reports, and shows the merged document in a
    ''' preview. The value of dil selects the language: "btnTurkishTeklif" gives Turkish, and any
    ''' other value gives English. Every failure, including an offer with no lines or a null header
    ''' field, ends in Msg.Hata instead of an exception reaching the caller.
    ''' </summary>
    Public Sub TeklifYazdir(id As Integer, dil As String)
        Try
            Dim XtraPdf As String = ""
            Dim ImzaUrl As String = ""
            Dim OlcuUrl As String = ""
            ' Baglan is shared at module level, so any open state left from earlier use is reset
            ' before the queries run.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            Baglan.Open()
            Dim cmd As New SqlCommand
            cmd.Connection = Baglan

            ' One row per offer line, each carrying the header columns, the delivery text and two
            ' descriptions built from the stock card. Rows are sorted by TEKHARSTKTIP, so the
            ' first row decides the machine type used below.
            cmd.CommandText = "SELECT *,(SELECT TESLIMATACIKLAMA FROM TTANTESLIMAT TX WHERE TX.TESLIMID=T1.TEKFISTESLIMATSEKLI) AS TESLIMATSEKLI,
(SELECT STKACIK3 + ' ' + STKACIK4 FROM STKKART WHERE T2.TEKHARSTKKOD=STKKART.STKKOD) AS STOKCINS2,
(SELECT STKACIK1 + ' ' + STKACIK2 FROM STKKART WHERE T2.TEKHARSTKKOD=STKKART.STKKOD) AS STOKCINS
FROM TMACTEKFIS T1 WITH(NOLOCK)
INNER JOIN TMACTEKHAR T2 WITH(NOLOCK) ON (T1.TEKFISID = T2.TEKHARTEKFISID) where TEKFISID='" & id & "' ORDER BY TEKHARSTKTIP"

            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            ' The raw table goes to the offer report and the rounded copy to the price report.
            Dim reportPriceTable As DataTable = PreparePriceReportData(dt)

            ' These direct conversions throw if the query returned no rows or a field is DBNull.
            ' The outer Catch then reports the error and closes the connection.
            Dim carKod As String = dt.Rows(0)("TEKFISCARKOD")
            Dim tipi As Boolean = Convert.ToBoolean(dt.Rows(0)("TEKFISTIPI"))
            Dim stkKod As String = dt.Rows(0)("TEKHARSTKKOD")
            Dim sipNo As String = dt.Rows(0)("TEKFISSATKOD")
            Dim carTip As String = dt.Rows(0)("TEKFISCARTIP")
            'RAPOR OKUTMA
            Dim Tr As New RprTeklif
            Dim Tr2 As New RprFiyat
            Dim En As New RprInvoice
            Dim En2 As New RprPrice
            ' The stock code of the first sorted line selects the machine type, the asset folder
            ' and, further down, the feature heading.
            Dim machineConfig As MachineReportConfig = GetMachineReportConfig(stkKod)
            Dim machineBasePath As String = GetMachineBasePath(machineConfig.FolderName)
            'MAKİNA RESİM
            Dim Resimler As New RprMachinePromo
            ' Resim1 is declared As Object, so its picture and label members are resolved at run
            ' time. Every machine report class must expose picMakineGorsel, picIslenmemisParca,
            ' picIstasyon, picIslenmisParca and labelStandart, and the LDBR report must also
            ' expose picParca4.
            Dim Resim1 = Nothing
            Dim Resim2 As New RprMachineOlcu
            Dim machineReport As XtraReport

            Select Case machineConfig.MachineType
                Case "Leveltech"
                    Resim1 = New RprMachineResimLeveltech
                Case "M1Lite"
                    Resim1 = New RprMachineResimM1Lite
                Case "BevelWizard"
                    Resim1 = New RprMachineResimBevelWizard
                Case "Surfacer"
                    Resim1 = New RprMachineResimSurfacer
            End Select

            ' Because GetMachineReportConfig always returns one of the four types handled above,
            ' Resim1 is set here, and machineReport points to the same report object.
            machineReport = CType(Resim1, XtraReport)
            'KAYITLI FİRMA İSE
            If carTip = "Kayıtlı" Then
                ' The customer logo is looked up in a different RESIMMODUL depending on whether
                ' the account is registered. The query only runs later, inside the language
                ' branch.
                cmd.CommandText = "select TOP 1 RESIMDETAY from RESIMLER WITH(NOLOCK) WHERE RESIMKOD=@RESIMKOD AND RESIMMODUL='" & 2 & "' AND RESIMITEMNO=1"
            Else
                cmd.CommandText = "select TOP 1 RESIMDETAY from RESIMLER WITH(NOLOCK) WHERE RESIMKOD=@RESIMKOD AND RESIMMODUL='" & 43 & "' AND RESIMITEMNO=1"
            End If
            ' This parameter stays in cmd.Parameters when the feature query adds @STKGENOZBASLIK;
            ' the feature query text does not refer to it.
            cmd.Parameters.AddWithValue("@RESIMKOD", If(carKod, String.Empty))
            ' The LDBR type has its own main-picture search; the other types use
            ' GetMachineImageUrl in the Makineler folder.
            If machineConfig.MachineType = "M1Lite" Then
                Resim1.picMakineGorsel.ImageUrl = GetM1LiteMainImageUrl(machineBasePath, stkKod)
            Else
                Resim1.picMakineGorsel.ImageUrl = GetMachineImageUrl(machineConfig.MachineType, machineBasePath, "Makineler", stkKod)
            End If
            ' The BVL type fills its three part slots from Parçalar with suffixes -1 to -3. The
            ' LDBR type fills four sample slots. The remaining types take the station picture from
            ' İstasyonlar and two part pictures with suffixes -1 and -2.
            Select Case machineConfig.MachineType
                Case "BevelWizard"
                    Resim1.picIslenmemisParca.ImageUrl = GetMachineImageUrl(machineConfig.MachineType, machineBasePath, "Parçalar", stkKod, "-1")
                    Resim1.picIstasyon.ImageUrl = GetMachineImageUrl(machineConfig.MachineType, machineBasePath, "Parçalar", stkKod, "-2")
                    Resim1.picIslenmisParca.ImageUrl = GetMachineImageUrl(machineConfig.MachineType, machineBasePath, "Parçalar", stkKod, "-3")
                Case "M1Lite"
                    Resim1.picIslenmemisParca.ImageUrl = GetM1LiteSampleImageUrl(machineBasePath, stkKod, 1)
                    Resim1.picIstasyon.ImageUrl = GetM1LiteSampleImageUrl(machineBasePath, stkKod, 2)
                    Resim1.picIslenmisParca.ImageUrl = GetM1LiteSampleImageUrl(machineBasePath, stkKod, 3)
                    Resim1.picParca4.ImageUrl = GetM1LiteSampleImageUrl(machineBasePath, stkKod, 4)
                Case Else
                    Resim1.picIstasyon.ImageUrl = GetMachineImageUrl(machineConfig.MachineType, machineBasePath, "İstasyonlar", stkKod)
                    Resim1.picIslenmemisParca.ImageUrl = GetMachineImageUrl(machineConfig.MachineType, machineBasePath, "Parçalar", stkKod, "-1")
                    Resim1.picIslenmisParca.ImageUrl = GetMachineImageUrl(machineConfig.MachineType, machineBasePath, "Parçalar", stkKod, "-2")
            End Select

            If dil = "btnTurkishTeklif" Then
                Try
                    ' If no logo row exists, ExecuteScalar gives Nothing and the MemoryStream
                    ' constructor throws; bad image bytes throw in Image.FromStream. Both cases
                    ' fall into the Catch and use the placeholder image.
                    Dim data As Byte() = CType(cmd.ExecuteScalar, Byte())
                    Dim ms As New System.IO.MemoryStream(data)
                    Dim img As Image = Image.FromStream(ms)
                    Tr.CarLogo.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource(img, True)
                Catch ex As Exception
                    Tr.CarLogo.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource(My.Resources.ResimYok, True)
                End Try

                ' May return String.Empty, which makes the File.Exists check below false, so the
                ' measurement section is left out.
                OlcuUrl = GetOlcuPdfUrl(machineConfig.MachineType, machineBasePath, stkKod, "tr")
                Dim xtraParam As String = GetOzellikBaslik(machineConfig.MachineType, stkKod)

                ' Reads the feature rows for the heading from the company database named by
                ' SirketName. The constant DIL column marks the language, and the rows are kept in
                ' STKGENID order.
                cmd.CommandText = "SELECT *,'TR' AS DIL FROM " & ObredexCommon.Islemler.SirketName & "..TSTKGENOZELLIK WHERE STKGENOZBASLIK=@STKGENOZBASLIK ORDER BY STKGENID ASC"
                cmd.Parameters.AddWithValue("@STKGENOZBASLIK", If(xtraParam, String.Empty))

                Dim dtPdf As New DataTable
                Dim daPdf As New SqlDataAdapter(cmd)
                daPdf.Fill(dtPdf)

                'PDF AÇMA
                XtraPdf = IO.Path.Combine(machineBasePath, "Tanitim-tr.pdf")

                ' The signature image is chosen per sales code and language, e.g. "<code>-tr.png"
                ' under ObredexTeklif\İmzalar.
                ImzaUrl = ObredexCommon.Islemler.ApplicationServerPath & "\ObredexTeklif\İmzalar\" & sipNo.ToString.Trim & "-tr.png"
                Tr.picImza.ImageUrl = ImzaUrl

                ' Both offer reports must have their data sources set before CreateDocument runs
                ' below.
                Tr.DataSource = dt
                Tr2.DataSource = reportPriceTable
                Dim fileExistsXtra As Boolean = IO.File.Exists(XtraPdf)
                ' The introduction PDF is optional; without it, Resimler is neither rendered nor
                ' merged.
                If fileExistsXtra Then
                    Resimler.XrPdfContent1.SourceUrl = XtraPdf
                End If

                Dim fileExistsOlcu As Boolean = IO.File.Exists(OlcuUrl)
                If fileExistsOlcu Then
                    Resim2.XrPdfContent1.SourceUrl = OlcuUrl
                End If
                ' The LDBR report's feature heading uses different wording from the other machine
                ' types.
                If machineConfig.MachineType = "M1Lite" Then
                    Resim1.labelStandart.Text = "Makine Özellikleri"
                Else
                    Resim1.labelStandart.Text = "Standart Özellikler"
                End If
                machineReport.DataSource = dtPdf

                ' Applies the slogan image as a report-level watermark on the machine report
                ' before its document is built.
                ApplyReportWatermark(machineReport, GetTeklifAssetPath(machineBasePath, "Slogan.png"))

                ' Each report has to create its document before its pages can be copied into the
                ' combined document. The optional reports are rendered only when their PDF exists.
                Tr.CreateDocument()
                Tr2.CreateDocument()
                machineReport.CreateDocument()

                If fileExistsOlcu Then
                    Resim2.CreateDocument()
                End If

                If fileExistsXtra Then
                    Resimler.CreateDocument()
                End If
                ' The merged page order is offer, price, machine features, then the measurement
                ' PDF and the introduction PDF when present.
                Dim combinedDocument As New XtraReport()

                'An object of the type XtraReport is used to merge
                'documents generated by the other reports in the series.
                'This opens up two opportunities:
                '   - reports are merged programatically - through code;
                '   - reports can be modified - at runtime - and these
                '     changes won't be visible in the merged document.

                combinedDocument.Pages.AddRange(Tr.Pages)
                combinedDocument.Pages.AddRange(Tr2.Pages)
                combinedDocument.Pages.AddRange(machineReport.Pages)
                If fileExistsOlcu Then
                    combinedDocument.Pages.AddRange(Resim2.Pages)
                End If
                If fileExistsXtra Then
                    combinedDocument.Pages.AddRange(Resimler.Pages)
                End If

                ' Both images are found through GetTeklifAssetPath, which checks the machine
                ' folder, then the shared root, then the DBR folder. An empty result fails
                ' File.Exists, so that watermark is skipped.
                Dim filigranPath As String = GetTeklifAssetPath(machineBasePath, "Filigran.png")
                Dim sloganPath As String = GetTeklifAssetPath(machineBasePath, "Slogan.png")
                ' Filigran: Sadece ilk sayfaya beyaz ekle (şeffaflık düzeltilmiş)
                If System.IO.File.Exists(filigranPath) AndAlso combinedDocument.Pages.Count > 0 Then
                    ' Each watermark image is read from an in-memory byte copy, as in
                    ' ApplyReportWatermark, so the image file is not held open.
                    Dim watermarkBitmap01 As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(filigranPath)))
                    Dim watermarkSource01 As New DevExpress.XtraPrinting.Drawing.ImageSource(watermarkBitmap01)

                    ' İlk sayfaya filigran ekle
                    Dim firstPage As DevExpress.XtraPrinting.Page = combinedDocument.Pages(0)
                    Dim pageWatermark As DevExpress.XtraPrinting.Drawing.Watermark = New DevExpress.XtraPrinting.Drawing.Watermark()
                    pageWatermark.ImageSource = watermarkSource01
                    pageWatermark.ImageViewMode = DevExpress.XtraPrinting.Drawing.ImageViewMode.Zoom
                    pageWatermark.ImageTransparency = 0 ' Filigran zaten beyaz, ekstra geçiş yok
                    pageWatermark.ShowBehind = True
                    firstPage.AssignWatermark(pageWatermark)
                End If
                ' Slogan: İlk hariç diğer sayfalara beyaz ekle (şeffaflık düzeltilmiş)
                If System.IO.File.Exists(sloganPath) AndAlso combinedDocument.Pages.Count > 0 Then
                    ' One ImageSource is shared by every page after the first; each page gets its
                    ' own Watermark object.
                    Dim watermarkBitmap02 As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(sloganPath)))
                    Dim watermarkSource02 As New DevExpress.XtraPrinting.Drawing.ImageSource(watermarkBitmap02)

                    ' Her sayfaya tekruk filigran ekle
                    For i As Integer = 0 To combinedDocument.Pages.Count - 1
                        If i = 0 Then
                            Continue For ' İlk sayfayı atla (zaten aldı)
                        End If
                        Dim page As DevExpress.XtraPrinting.Page = combinedDocument.Pages(i)
                        Dim pageWatermark As DevExpress.XtraPrinting.Drawing.Watermark = New DevExpress.XtraPrinting.Drawing.Watermark()
                        pageWatermark.ImageSource = watermarkSource02
                        pageWatermark.ImageViewMode = DevExpress.XtraPrinting.Drawing.ImageViewMode.Zoom
                        pageWatermark.ImageTransparency = 0
                        pageWatermark.ShowBehind = True
                        page.AssignWatermark(pageWatermark)
                    Next

                End If


                ' The preview shows the merged pages. The separate reports are used only as page
                ' sources.
                DevExpress.XtraReports.UI.XtraReportPreviewExtensions.ShowPreview(combinedDocument)
            Else

                ' The English branch repeats the Turkish steps with En and En2, the "en" language
                ' code, English labels and English file names.
                Try
                    Dim data As Byte() = CType(cmd.ExecuteScalar, Byte())
                    Dim ms As New System.IO.MemoryStream(data)
                    Dim img As Image = Image.FromStream(ms)
                    En.CarLogo.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource(img, True)
                Catch ex As Exception
                    En.CarLogo.ImageSource = New DevExpress.XtraPrinting.Drawing.ImageSource(My.Resources.ResimYok, True)
                End Try
                ' The "en" code makes GetLocalizedPdfPath prefer the -en.pdf sheets before the
                ' plain ones.
                OlcuUrl = GetOlcuPdfUrl(machineConfig.MachineType, machineBasePath, stkKod, "en")
                Dim xtraParam As String = GetOzellikBaslik(machineConfig.MachineType, stkKod)

                ' Same feature query as the Turkish branch, with DIL set to 'EN'. @STKGENOZBASLIK
                ' is added only in the branch that runs, so it is never added twice.
                cmd.CommandText = "SELECT *,'EN' AS DIL FROM " & ObredexCommon.Islemler.SirketName & "..TSTKGENOZELLIK WHERE STKGENOZBASLIK=@STKGENOZBASLIK ORDER BY STKGENID ASC"
                cmd.Parameters.AddWithValue("@STKGENOZBASLIK", If(xtraParam, String.Empty))

                Dim dtPdf As New DataTable
                Dim daPdf As New SqlDataAdapter(cmd)
                daPdf.Fill(dtPdf)
                'PDF AÇMA
                XtraPdf = IO.Path.Combine(machineBasePath, "Tanitim-en.pdf")

                ' The signature file follows the same sales-code pattern as in Turkish, with the
                ' -en.png ending.
                ImzaUrl = ObredexCommon.Islemler.ApplicationServerPath & "\ObredexTeklif\İmzalar\" & sipNo.ToString.Trim & "-en.png"
                En.picImza.ImageUrl = ImzaUrl

                ' The English reports get the same raw and rounded tables as their Turkish
                ' counterparts.
                En.DataSource = dt
                En2.DataSource = reportPriceTable
                Dim fileExistsXtra As Boolean = IO.File.Exists(XtraPdf)
                If fileExistsXtra Then
                    Resimler.XrPdfContent1.SourceUrl = XtraPdf
                End If

                Dim fileExistsOlcu As Boolean = IO.File.Exists(OlcuUrl)
                If fileExistsOlcu Then
                    Resim2.XrPdfContent1.SourceUrl = OlcuUrl
                End If
                ' Same split as in Turkish: the LDBR report gets its own heading text.
                If machineConfig.MachineType = "M1Lite" Then
                    Resim1.labelStandart.Text = "Machine Specifications"
                Else
                    Resim1.labelStandart.Text = "Machine Properties"
                End If
                machineReport.DataSource = dtPdf

                ' Report-level slogan watermark on the machine report, applied before its document
                ' is created.
                ApplyReportWatermark(machineReport, GetTeklifAssetPath(machineBasePath, "Slogan.png"))

                ' Rendering order and conditions match the Turkish branch, so the page order of
                ' the merged document is the same.
                En.CreateDocument()
                En2.CreateDocument()
                machineReport.CreateDocument()
                If fileExistsOlcu Then
                    Resim2.CreateDocument()
                End If

                If fileExistsXtra Then
                    Resimler.CreateDocument()
                End If
                ' Merged in the same order as the Turkish branch: offer, price, machine, then the
                ' optional measurement and introduction pages.
                Dim combinedDocument As New XtraReport()

                'An object of the type XtraReport is used to merge
                'documents generated by the other reports in the series.
                'This opens up two opportunities:
                '   - reports are merged programatically - through code;
                '   - reports can be modified - at runtime - and these
                '     changes won't be visible in the merged document.

                combinedDocument.Pages.AddRange(En.Pages)
                combinedDocument.Pages.AddRange(En2.Pages)
                combinedDocument.Pages.AddRange(machineReport.Pages)
                If fileExistsOlcu Then
                    combinedDocument.Pages.AddRange(Resim2.Pages)
                End If

                If fileExistsXtra Then
                    combinedDocument.Pages.AddRange(Resimler.Pages)
                End If
                ' An empty path from GetTeklifAssetPath skips the matching watermark block below.
                Dim filigranPath As String = GetTeklifAssetPath(machineBasePath, "Filigran.png")
                Dim sloganPath As String = GetTeklifAssetPath(machineBasePath, "Slogan.png")

                ' Filigran: Sadece ilk sayfaya beyaz ekle (şeffaflık düzeltilmiş)
                If System.IO.File.Exists(filigranPath) AndAlso combinedDocument.Pages.Count > 0 Then
                    ' The first page gets the filigree image from an in-memory copy of the file.
                    Dim watermarkBitmap As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(filigranPath)))
                    Dim watermarkSource As New DevExpress.XtraPrinting.Drawing.ImageSource(watermarkBitmap)

                    ' İlk sayfaya filigran ekle
                    Dim firstPage As DevExpress.XtraPrinting.Page = combinedDocument.Pages(0)
                    Dim pageWatermark As DevExpress.XtraPrinting.Drawing.Watermark = New DevExpress.XtraPrinting.Drawing.Watermark()
                    pageWatermark.ImageSource = watermarkSource
                    pageWatermark.ImageViewMode = DevExpress.XtraPrinting.Drawing.ImageViewMode.Zoom
                    pageWatermark.ImageTransparency = 0 ' Filigran zaten beyaz, ekstra geçiş yok
                    pageWatermark.ShowBehind = True
                    firstPage.AssignWatermark(pageWatermark)
                End If
                ' Slogan: İlk hariç diğer sayfalara beyaz ekle (şeffaflık düzeltilmiş)
                If System.IO.File.Exists(sloganPath) AndAlso combinedDocument.Pages.Count > 0 Then
                    ' Pages after the first get the slogan image, sharing one ImageSource.
                    Dim watermarkBitmap02 As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(sloganPath)))
                    Dim watermarkSource02 As New DevExpress.XtraPrinting.Drawing.ImageSource(watermarkBitmap02)

                    ' Her sayfaya tekruk filigran ekle
                    For i As Integer = 0 To combinedDocument.Pages.Count - 1
                        If i = 0 Then
                            Continue For ' İlk sayfayı atla (zaten aldı)
                        End If
                        Dim page As DevExpress.XtraPrinting.Page = combinedDocument.Pages(i)
                        Dim pageWatermark As DevExpress.XtraPrinting.Drawing.Watermark = New DevExpress.XtraPrinting.Drawing.Watermark()
                        pageWatermark.ImageSource = watermarkSource02
                        pageWatermark.ImageViewMode = DevExpress.XtraPrinting.Drawing.ImageViewMode.Zoom
                        pageWatermark.ImageTransparency = 0
                        pageWatermark.ShowBehind = True
                        page.AssignWatermark(pageWatermark)
                    Next

                End If


                ' Opens the preview of the merged English document.
                DevExpress.XtraReports.UI.XtraReportPreviewExtensions.ShowPreview(combinedDocument)
            End If
            ' Runs only when everything succeeded; the Catch below closes the connection on
            ' failure.
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
        Catch ex As Exception
            If Baglan.State = ConnectionState.Open Then Baglan.Close()
            ' The error is reported to the user, and TeklifYazdir returns normally without showing
            ' a preview.
            Msg.Hata(ex)
        End Try

    End Sub


End Module
