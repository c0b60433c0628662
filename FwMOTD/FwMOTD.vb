' Starts a message-of-the-day application and keeps its selections between runs. Main fills the
' globals first, then loads saved settings from the general info XML file and runs a trial check.
' After that it shows one reused browser form in a modal loop, and the user's choices carry from
' one pass to the next. AssignMOTDGlobals must run before the settings are read, because it builds
' the handle objects and the settings path. Once the loop ends, Main disposes the forms and writes
' the module fields back with FwFR_Main_StoreSettings.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Imports EvteVan.QuaneNex
Imports EvteVan.QuaneNex.modQuaneNex_Shared_Main

Imports System.Threading

Module FwMOTD

    ''' <summary>
    ''' Default splash duration; i16FwMOTD_SplashTime starts from it and a saved Splash/Time value
    ''' can override it.
    ''' </summary>
    Public ci16FwMOTD_SplashTime As Integer = 4

    ''' <summary>
    ''' Main, FwFR_Main_RetrieveSettings and FwFR_Main_StoreSettings share these fields. They seed
    ''' each browser pass and are copied back from the browser only when its dialog returns OK.
    ''' </summary>
    Dim blnShowAllChoicesRegardlessOfReligPref As Boolean = False
    Dim blnLDSReligPref, blnCHRReligPref, blnJEWReligPref As Boolean

    Dim eFWSWSelection As enuPelbeNoSoftwarePackage
    Dim eMOTDSelection As enuMessageOfTheDaySelection
    Dim eSOTDSelection As enuScriptureOfTheDaySelection
    Public fFwFR_ProgressBar As EvteVan.QuaneNex.QuaneNex_ProgressBar

    Dim oHcs As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
    Dim oHvb As EvteVan.QuaneNex.QuaneNex_ObjectHandles
    Dim oHrs As EvteVan.EvteVanRS.EvteVanRS_ObjectHandles

    ''' <summary>
    ''' Refreshed from the browser's own flag after each OK. When True, the next pass shows the
    ''' copy, insert and delete controls and switches the browser from browse-only to update mode.
    ''' </summary>
    Dim blnCandyRee1 As Boolean = False
    ''' <summary>
    ''' Raised when the browser reports an About click; Main shows About once after that pass and
    ''' then clears it.
    ''' </summary>
    Dim blnShowAbout As Boolean = False

    ''' <summary>
    ''' Gates ShowSplash as a whole; nothing in this module changes it.
    ''' </summary>
    Dim blnFwMOTD_ShowSplash As Boolean = True
    Public blnFwMOTD_ClassicSplash As Boolean = True

    Public i16FwMOTD_SplashTime As Integer = ci16FwMOTD_SplashTime

    ''' <summary>
    ''' Created once in Main and reused for every pass, so its state persists across ShowDialog
    ''' calls; ShowSplash reads it and needs it created first.
    ''' </summary>
    Dim fMOTDBrowser As EvteVan.QuaneNex.QuaneNex_MessageOfTheDayBrowser = Nothing

    ''' <summary>
    ''' AssignMOTDGlobals must come before FwFR_Main_RetrieveSettings, since it creates oHvb and
    ''' sets strFwMOTD_GenlInfoSpec, which the retrieve reads.
    ''' </summary>
    <STAThread()> Sub Main()

        ' FwMOTD_GetTrial clears FwMOTD_TrialFlag and returns it, so here the purchase-date call
        ' and the trial branch below depend on that cleared value.
        If FwMOTD_GetTrial() Then
            FwMOTD_GetTrialPurchaseDate()
        End If

        AssignGlobals()
        AssignMOTDGlobals()

        ' These defaults are passed to each Retrieve call as its fallback, so they remain in force
        ' for any key the settings file lacks.
        blnShowAllChoicesRegardlessOfReligPref = False

        eFWSWSelection = enuPelbeNoSoftwarePackage.fwswNone
        eMOTDSelection = enuMessageOfTheDaySelection.motdFamousQuotes
        eSOTDSelection = enuScriptureOfTheDaySelection.sotdNotSelected
        blnLDSReligPref = False
        blnCHRReligPref = False
        blnJEWReligPref = False

        FwFR_Main_RetrieveSettings(oHvb)

        Dim blnAllowSplash As Boolean = True

        Dim fAbout As New frmFwMOTD_About

        Dim blnExitApplication As Boolean = False

        ' The buy-now form computes the remaining days. An exit request from that form, or zero or
        ' fewer days left, ends the program without the browser, while fewer than 10 days only
        ' warns. For example, 3 days left shows "expires in 3 days" and continues.
        If FwMOTD_TrialFlag = True Then
            ' Hide ABout, show buynow
            Dim fBN As New EvteVan.QuaneNex.QuaneNex_MessageOfTheDayBuyNow
            fBN.oHvb = oHvb
            fBN.LoadText("When ready, click the button below to acquire a non trial version of this program.")
            intMOTD_TrialDaysRemaining = fBN.CalculateDaysRemaining()
            If (fBN.blnMOTDApplicationExitFlag) Then
                Application.Exit()
                ' Application.Exit does not return from Main, so this flag is what skips the
                ' browser loop and goes straight to cleanup and storing settings.
                blnExitApplication = True
            ElseIf intMOTD_TrialDaysRemaining <= 0 Then
                MessageBox.Show("Trial Period Has Expired")
                FwFSF_BuyNow(oHvb)
                fBN.ShowDialog()
                Application.Exit()
                blnExitApplication = True
            Else
                fBN = Nothing
                If intMOTD_TrialDaysRemaining < 10 Then
                    MessageBox.Show("Trial period expires in " & intMOTD_TrialDaysRemaining.ToString & " days.  Click BuyNow button to continue using.")
                End If
            End If
        End If

        If Not blnExitApplication Then

            ' Kept hidden until ShowDialog so the splash can appear in front of it first.
            fMOTDBrowser = New EvteVan.QuaneNex.QuaneNex_MessageOfTheDayBrowser
            fMOTDBrowser.Visible = False

            ' Each pass reapplies the handles and the carried-over selections, then shows the
            ' browser modally; OK repeats the loop and any other result leaves it.
            Do While True

                ' The splash appears only before the first pass, because blnAllowSplash is cleared
                ' after each OK.
                If blnAllowSplash Then
                    ShowSplash()
                End If

                ' Re-enabled on every pass because an About click disables it further down.
                fMOTDBrowser.Enabled = True

                'Set all necessary control handles
                fMOTDBrowser.oHcs = oHcs
                fMOTDBrowser.oHrs = oHrs
                fMOTDBrowser.oHvb = oHvb

                'Set all parameter variables
                fMOTDBrowser.eFWSW = eFWSWSelection
                fMOTDBrowser.eMOTD = eMOTDSelection
                fMOTDBrowser.eSOTD = eSOTDSelection
                ' The Cancel button is relabelled Options and given no dialog result, so clicking
                ' it does not close the dialog by itself.
                fMOTDBrowser.cmdCancel.DialogResult = DialogResult.None
                fMOTDBrowser.cmdCancel.Text = "&Options"
                fMOTDBrowser.cmdCancel.Visible = True
                fMOTDBrowser.blnStandAloneMode = True

                fMOTDBrowser.P_blnShowAllChoicesRegardlessOfReligPref = blnShowAllChoicesRegardlessOfReligPref

                fMOTDBrowser.P_blnLDSReligPref = blnLDSReligPref
                fMOTDBrowser.P_blnCHRReligPref = blnCHRReligPref
                fMOTDBrowser.P_blnJEWReligPref = blnJEWReligPref

                fMOTDBrowser.blnBrowseOnly = True

                fMOTDBrowser.blnAbout = True

                ' Pulls a position left off-screen by an earlier pass back to the screen's
                ' top-left edge.
                If fMOTDBrowser.Left < 0 Then
                    fMOTDBrowser.Left = 0
                End If
                If fMOTDBrowser.Top < 0 Then
                    fMOTDBrowser.Top = 0
                End If
                '
                If blnCandyRee1 = True Then
                    ' With blnCandyRee1 set, the editing controls and status box show and update
                    ' mode replaces browse-only; the Else branch hides them and restores
                    ' browse-only.
                    fMOTDBrowser.chkCopyInsteadOfAdd.Visible = True
                    fMOTDBrowser.chkInsertInsteadOfAdd.Visible = True
                    fMOTDBrowser.chkDeleteInsteadOfAdd.Visible = True
                    fMOTDBrowser.txtStatus.Visible = True

                    fMOTDBrowser.lblCopyInsteadOfAdd.Visible = True
                    fMOTDBrowser.lblInsertInsteadOfAdd.Visible = True
                    fMOTDBrowser.lblDeleteInsteadOfAdd.Visible = True

                    fMOTDBrowser.blnBrowseOnly = False
                    fMOTDBrowser.blnUpdateMode = True
                    fMOTDBrowser.blnCandyRee1 = True
                Else
                    fMOTDBrowser.chkCopyInsteadOfAdd.Visible = False
                    fMOTDBrowser.chkInsertInsteadOfAdd.Visible = False
                    fMOTDBrowser.chkDeleteInsteadOfAdd.Visible = False
                    fMOTDBrowser.txtStatus.Visible = False

                    fMOTDBrowser.lblCopyInsteadOfAdd.Visible = False
                    fMOTDBrowser.lblInsertInsteadOfAdd.Visible = False
                    fMOTDBrowser.lblDeleteInsteadOfAdd.Visible = False

                    fMOTDBrowser.blnBrowseOnly = True
                    fMOTDBrowser.blnUpdateMode = False
                    fMOTDBrowser.blnCandyRee1 = False
                End If

                ' Window state and start position are set again on every pass before the form is
                ' shown.
                fMOTDBrowser.WindowState = FormWindowState.Normal
                fMOTDBrowser.StartPosition = FormStartPosition.CenterScreen

                ' ShowDialog raises an error on a form that is already visible, so the form is
                ' hidden first.
                fMOTDBrowser.Visible = False
                ' Each pass starts with no result, as on a new form.
                fMOTDBrowser.DialogResult = DialogResult.None

                ' OK copies every selection and flag back into the module fields, so the next pass
                ' and StoreSettings see the user's choices. Any other result leaves the fields as
                ' they were before this pass and exits the loop.
                If fMOTDBrowser.ShowDialog() = DialogResult.OK Then
                    eMOTDSelection = fMOTDBrowser.eMOTD
                    eSOTDSelection = fMOTDBrowser.eSOTD
                    eFWSWSelection = fMOTDBrowser.eFWSW

                    blnShowAllChoicesRegardlessOfReligPref = fMOTDBrowser.P_blnShowAllChoicesRegardlessOfReligPref

                    blnLDSReligPref = fMOTDBrowser.P_blnLDSReligPref
                    blnCHRReligPref = fMOTDBrowser.P_blnCHRReligPref
                    blnJEWReligPref = fMOTDBrowser.P_blnJEWReligPref
                    ' Copied back so the next pass shows or hides the editing controls to match.
                    If fMOTDBrowser.blnCandyRee1 = True Then
                        blnCandyRee1 = True
                    Else
                        blnCandyRee1 = False
                    End If
                    ' About is handled after the dialog closes. The browser is disabled, and its
                    ' flag is reset so the next pass does not reopen About on its own.
                    If fMOTDBrowser.blnAboutClicked Then
                        blnShowAbout = True
                        fMOTDBrowser.Enabled = False
                        fMOTDBrowser.blnAboutClicked = False
                    End If
                Else
                    Exit Do
                End If

                ' Later passes skip the splash.
                blnAllowSplash = False
                If blnShowAbout Then
                    ' The same About instance serves every request and is disposed only once,
                    ' after the loop.
                    fAbout.TopMost = True
                    fAbout.ShowDialog()
                    blnShowAbout = False
                End If
            Loop

        End If

        ' Cleanup and the settings store run both after the loop and when the trial path set
        ' blnExitApplication.
        fAbout.Dispose()
        fAbout = Nothing

        If Not (fMOTDBrowser Is Nothing) Then
            fMOTDBrowser.Dispose()
            fMOTDBrowser = Nothing
        End If

        FwFR_Main_StoreSettings(oHvb)

    End Sub

    ''' <summary>
    ''' Creates the three handle containers and gives the helper objects the shared oHcs. It then
    ''' fills the product, version and folder globals. The file specs built at the end are what
    ''' settings and help later rely on.
    ''' </summary>
    Sub AssignMOTDGlobals()

        oHcs = New EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
        oHvb = New EvteVan.QuaneNex.QuaneNex_ObjectHandles
        oHrs = New EvteVan.EvteVanRS.EvteVanRS_ObjectHandles

        ' Each listed helper object inside oHvb receives the same oHcs instance.
        oHvb.GetObj(EvteVan.QuaneNex.enuObjectHandle.ohMethods).oHcs = oHcs
        oHvb.GetObj(EvteVan.QuaneNex.enuObjectHandle.ohFileMethods).oHcs = oHcs
        oHvb.GetObj(EvteVan.QuaneNex.enuObjectHandle.ohPrintingMethods).oHcs = oHcs
        oHvb.GetObj(EvteVan.QuaneNex.enuObjectHandle.ohDateMethods).oHcs = oHcs

        strFwMOTD_SoftwareProduct = "FAMILY MESSAGE OF THE DAY"

        ' The trial suffix depends on the flag already being set, so this must follow
        ' FwMOTD_GetTrial.
        If FwMOTD_TrialFlag = True Then
            strFwMOTD_SoftwareProduct = strFwMOTD_SoftwareProduct & " TRIAL VERSION"
        End If

        strFwMOTD_SoftwareProduct2 = ""

        strFwMOTD_VersionYear = "2017"
        strFwMOTD_VersionMajor = "8"
        strFwMOTD_VersionMinor = "1101"

        strFwMOTD_VersionName = "FwMOTD"
        strFwMOTD_Platform = "dotNet Framework"

        i16FwMOTD_ReleaseMonth = 8
        i16FwMOTD_ReleaseDay = 11
        i16FwMOTD_ReleaseYear = 2017
        strFwMOTD_ReleaseDate = "11AUG2017"

        strFwMOTD_Copyright = "Copyright (c)"
        strFwMOTD_CopyrightYear = "2005,2017"
        strFwMOTD_CopyrightCity = "Example City, Example State"

        strFwMOTD_ReportCopyright = strFwMOTD_CopyrightYear & " " & Fw_strSoftwareCompany & ", " & strFwMOTD_CopyrightCity 'reports for commercial, internal etc

        strFwMOTD_ProgramAuthor = "Sample Author"

        Dim datToday As Date

        datToday = Today()
        ' Builds month-day-year with each part zero padded by the "0#" and "000#" formats; month 3
        ' becomes "03".
        strMOTD_PurchaseDate = VB.Format(datToday.Month, "0#") & "-" & VB.Format(datToday.Day, "0#") & "-" & VB.Format(datToday.Year, "000#")
        intMOTD_TrialDaysRemaining = 30

        ' The development layout is detected from the startup path and decides where info,
        ' program, MOTD and help files are looked for.
        blnIsApplPathDevelopment = IsApplicationPathDevelopment(Application.StartupPath)
        If blnIsApplPathDevelopment = True Then
            'application path c:\development\pelbeno\fw<version> --or similar
            Fw_strPelbeNoInfoFolder = Application.StartupPath
            Fw_strPelbeNoProgFolder = Application.StartupPath
            ' Trial info is two levels above the executable, and the MOTD folder is Fw beside its
            ' parent. For example, startup D:\x\y\z\bin gives trial info D:\x\y and MOTD D:\x\Fw.
            strFwMOTD_TrialInfoFolder = System.IO.Directory.GetParent(System.IO.Directory.GetParent(Application.StartupPath).FullName).FullName
            Fw_strPelbeNoMOTDFolder = System.IO.Directory.GetParent(strFwMOTD_TrialInfoFolder).FullName & "\Fw"
            Fw_strPelbeNoHELPFolder = Fw_strPelbeNoMOTDFolder
            strFwMOTD_InfoFolder = Application.StartupPath & Fw_strFolderBackSlash & strFwMOTD_VersionName
        Else
            'application path c:\pelbeno\fw<version> --or any other folder, regardless of spaces or anything else
            Fw_strPelbeNoInfoFolder = "C:\PelbeNo"
            ' Program files sit one folder above the executable's folder, while info, MOTD and
            ' help share the fixed PelbeNo folder.
            Fw_strPelbeNoProgFolder = System.IO.Directory.GetParent(Application.StartupPath).FullName
            Fw_strPelbeNoMOTDFolder = Fw_strPelbeNoInfoFolder
            Fw_strPelbeNoHELPFolder = Fw_strPelbeNoInfoFolder
            strFwMOTD_InfoFolder = Fw_strPelbeNoInfoFolder & Fw_strFolderBackSlash & strFwMOTD_VersionName
            strFwMOTD_TrialInfoFolder = strFwMOTD_InfoFolder
        End If

        ' Always the executable's own folder, unlike Fw_strPelbeNoProgFolder, which in the
        ' non-development layout is one level up.
        strFwMOTD_ProgFolder = Application.StartupPath
        strFwMOTD_HelpFolder = Fw_strPelbeNoHELPFolder

        'Names for companions files to data such as Excel worksheets etc
        strFwMOTD_CHM_HelpName = "PelbeNo.chm"
        strFwMOTD_GenlInfoName = "FwMOTDGenlInfo.XML"
        strFwMOTD_TrialInfoName = "FwMOTDTrialInfo.TXT"

        'All files for executables and companion files are referred to by "full path to execuatble" & "companion file name"

        strFwMOTD_CHM_HelpSpec = strFwMOTD_HelpFolder & Fw_strFolderBackSlash & strFwMOTD_CHM_HelpName
        ' The help object gets the full CHM path here, so help lookups follow whichever layout was
        ' chosen above.
        oHvb.GetObj(EvteVan.QuaneNex.enuObjectHandle.ohHelp).P_strCHMFile = strFwMOTD_CHM_HelpSpec

        ' This is the file FwFR_Main_RetrieveSettings and FwFR_Main_StoreSettings read and write.
        strFwMOTD_GenlInfoSpec = strFwMOTD_InfoFolder & Fw_strFolderBackSlash & strFwMOTD_GenlInfoName
        strFwMOTD_TrialInfoSpec = strFwMOTD_TrialInfoFolder & Fw_strFolderBackSlash & strFwMOTD_TrialInfoName

    End Sub

    ''' <summary>
    ''' Reads the values Main carries between browser passes, and those About changes, from
    ''' strFwMOTD_GenlInfoSpec. The values set before the call are the defaults.
    ''' </summary>
    Sub FwFR_Main_RetrieveSettings(oHvb As EvteVan.QuaneNex.QuaneNex_ObjectHandles)
        ' Late-bound through Object under Option Strict Off, so the Retrieve calls are resolved at
        ' run time; each passes the current field value as its fallback.
        Dim oXML As Object = oHvb.GetObj(EvteVan.QuaneNex.enuObjectHandle.ohXMLStorage)

        ' Enum selections travel as Integer and convert back to the enum type on assignment.
        eFWSWSelection = oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Selections", "FWSW", CInt(eFWSWSelection))
        eMOTDSelection = oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Selections", "MOTD", CInt(eMOTDSelection))
        eSOTDSelection = oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Selections", "SOTD", CInt(eSOTDSelection))
        blnShowAllChoicesRegardlessOfReligPref = oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Preferences", "ShowAll", blnShowAllChoicesRegardlessOfReligPref)
        blnLDSReligPref = oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Preferences", "LDS", blnLDSReligPref)
        blnCHRReligPref = oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Preferences", "CHR", blnCHRReligPref)
        blnJEWReligPref = oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Preferences", "JEW", blnJEWReligPref)
        blnFwMOTD_ClassicSplash = oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Splash", "Classic", blnFwMOTD_ClassicSplash)
        i16FwMOTD_SplashTime = oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Splash", "Time", i16FwMOTD_SplashTime)

    End Sub

    ''' <summary>
    ''' Mirrors FwFR_Main_RetrieveSettings with the same file, sections and keys, so each value
    ''' written here is read back at the next start.
    ''' </summary>
    Sub FwFR_Main_StoreSettings(oHvb As EvteVan.QuaneNex.QuaneNex_ObjectHandles)
        Dim oXML As Object = oHvb.GetObj(EvteVan.QuaneNex.enuObjectHandle.ohXMLStorage)

        oXML.Store(strFwMOTD_GenlInfoSpec, "Selections", "FWSW", CInt(eFWSWSelection))
        oXML.Store(strFwMOTD_GenlInfoSpec, "Selections", "MOTD", CInt(eMOTDSelection))
        oXML.Store(strFwMOTD_GenlInfoSpec, "Selections", "SOTD", CInt(eSOTDSelection))
        oXML.Store(strFwMOTD_GenlInfoSpec, "Preferences", "ShowAll", blnShowAllChoicesRegardlessOfReligPref)
        oXML.Store(strFwMOTD_GenlInfoSpec, "Preferences", "LDS", blnLDSReligPref)
        oXML.Store(strFwMOTD_GenlInfoSpec, "Preferences", "CHR", blnCHRReligPref)
        oXML.Store(strFwMOTD_GenlInfoSpec, "Preferences", "JEW", blnJEWReligPref)
        oXML.Store(strFwMOTD_GenlInfoSpec, "Splash", "Classic", blnFwMOTD_ClassicSplash)
        oXML.Store(strFwMOTD_GenlInfoSpec, "Splash", "Time", i16FwMOTD_SplashTime)

    End Sub

    ''' <summary>
    ''' Sets FwMOTD_TrialFlag to False and returns that value, so the result is False after each
    ''' call.
    ''' </summary>
    Function FwMOTD_GetTrial() As Boolean

        FwMOTD_TrialFlag = False

        FwMOTD_GetTrial = FwMOTD_TrialFlag

    End Function

    ''' <summary>
    ''' Delegates to the resource helper inside oHrs, which AssignMOTDGlobals creates, so it must
    ''' not be called before that.
    ''' </summary>
    Function FwMOTD_EvteVanGetBitmapFromRes(strResourceName As String) As Image

        FwMOTD_EvteVanGetBitmapFromRes = oHrs.GetObj(EvteVan.EvteVanRS.enuObjectHandle.ohMethods).EvteVanGetBitmapFromRes(strResourceName)

    End Function


    ''' <summary>
    ''' Reads from the embedded FwMOTD.FwMOTD_Bitmaps resource set in the current UI culture; when
    ''' the name is not found, GetObject returns Nothing and so does this function.
    ''' </summary>
    Public Function FwMOTDGetBitmapFromRes(strName As String) As Bitmap

        Dim oResourceManager As New System.Resources.ResourceManager("FwMOTD.FwMOTD_Bitmaps", System.Reflection.Assembly.GetExecutingAssembly())
        Dim oCultureInfo As System.Globalization.CultureInfo = Thread.CurrentThread.CurrentUICulture
        FwMOTDGetBitmapFromRes = CType(oResourceManager.GetObject(strName, oCultureInfo), Bitmap)

    End Function

    ''' <summary>
    ''' Same lookup as FwMOTDGetBitmapFromRes, but in the FwMOTD.FwMOTD_Icons resource set.
    ''' </summary>
    Public Function FwMOTDGetIconFromRes(strName As String) As Icon

        Dim oResourceManager As New System.Resources.ResourceManager("FwMOTD.FwMOTD_Icons", System.Reflection.Assembly.GetExecutingAssembly())
        Dim oCultureInfo As System.Globalization.CultureInfo = Thread.CurrentThread.CurrentUICulture
        FwMOTDGetIconFromRes = CType(oResourceManager.GetObject(strName, oCultureInfo), Icon)

    End Function

    ''' <summary>
    ''' The product icon is the icon resource named FwMOTD.
    ''' </summary>
    Public Function FwMOTDGetProductIcon() As Icon

        FwMOTDGetProductIcon = FwMOTDGetIconFromRes("FwMOTD")

    End Function

    ''' <summary>
    ''' Sends the browser behind so the splash stays on top. The splash is shown modelessly, so Main
    ''' goes on to ShowDialog the browser while the splash is still up.
    ''' </summary>
    Public Sub ShowSplash(Optional blnLaunchedFromAbout As Boolean = False)

        If blnFwMOTD_ShowSplash Then
            fMOTDBrowser.TopMost = False
            fMOTDBrowser.SendToBack()
            ' Both splash forms get the browser, the About flag and the time, and have their
            ' initializer called before Show; only the form type and initializer name differ.
            If blnFwMOTD_ClassicSplash Then

                Dim fClass As New frmFwMOTD_SplashClassic
                fClass.fB = fMOTDBrowser
                fClass.blnLaunchedFromAbout = blnLaunchedFromAbout
                fClass.i16SplashTime = i16FwMOTD_SplashTime

                fClass.frmFwMOTD_SplashInitialize()

                fClass.Show()
                fClass.BringToFront()
                fClass.TopMost = True

            Else

                Dim fNew As New frmFwMOTD_SplashNew
                fNew.fB = fMOTDBrowser
                fNew.blnLaunchedFromAbout = blnLaunchedFromAbout
                fNew.i16SplashTime = i16FwMOTD_SplashTime

                fNew.frmFwFR_SplashInitialize()

                fNew.Show()
                fNew.BringToFront()
                fNew.TopMost = True


            End If
        End If

    End Sub

End Module
