''' <summary>
''' Shared globals and helpers. AssignGlobals fills the title, release-date and folder-name fields
''' that other code reads, so it must run before those arrays are used. ShellToFwXXX looks for a
''' program in build and install folders and compares file dates through IsFile1NewerThanFile2,
''' ReadEXEDateTime and IsDateTime1NewerThanDateTime2. It then either shells the program or hands
''' off to LaunchInstall. FwMOTD_GetTrialPurchaseDate keeps a first-run date in the current user's
''' registry and caches it in a Static. The rest are standalone interface helpers for dialogs, timed
''' messages, pauses and image transparency.
''' </summary>
Public Module modQuaneNex_Shared_Main

#Region "Declarations ..."

    ''' <summary>
    ''' Each constant equals the upper bound of the matching title and release-date arrays below and
    ''' the highest value of the matching enum (5, 7 and 3).
    ''' </summary>
    Public Const ci16MaxMOTD As Int16 = 5 ' used in SQL Data Definitions
    Public Const ci16MaxSOTD As Int16 = 7 ' used in SQL Data Definitions
    Public Const ci16MaxFWSW As Int16 = 3 ' used in SQL Data Definitions

    ''' <summary>
    ''' Values 1 to 7 index Fw_strScriptureOfTheDayTitles and Fw_strScriptureOfTheDayReleaseDate,
    ''' and AssignGlobals never fills slot 0.
    ''' </summary>
    Public Enum enuScriptureOfTheDaySelection ' 12-02-04
        sotdNotSelected = 0
        sotdOldTestament = 1
        sotdNewTestament = 2 ' begins with Acts
        sotdGospelsOnly = 3  ' begins with Matthew
        sotdAnotherTestament = 4 ' Book of Morman
        sotdModernScripture = 5  ' Doctrine and Covenants, and Pearl of Great Price
        sotdAncientScripture = 6 ' Book of Morman, Old Testament, New Testament
        sotdJSStory = 7
    End Enum

    ''' <summary>
    ''' Values 1 to 3 index the package title and release-date arrays, and fwswNone has no entry
    ''' there.
    ''' </summary>
    Public Enum enuPelbeNoSoftwarePackage ' 12-02-04
        fwswNone = 0 'IMPORTANT:  must be zero
        fwswFamilySoftware = 1
        fwswFamilyLoanCalculator = 2
        fwswFamilySavingsForecaster = 3
    End Enum

    Public Enum enuWriteMode
        wmAdding = 0
        wmUpdating = 1
        wmDeleting = 2
    End Enum

    ''' <summary>
    ''' Values 1 to 5 index the message-of-the-day title and release-date arrays, and motdNotActive
    ''' maps to the unfilled slot 0.
    ''' </summary>
    Public Enum enuMessageOfTheDaySelection 'IMPORTANT:  use 'motd' in name not 'sotd'
        motdNotActive = 0
        motdSoftwareTip = 1
        motdFamousQuotes = 2
        motdMyMessages = 3
        motdScripture = 4
        motdModernDayProphetQuotes = 5
    End Enum

    ''' <summary>
    ''' AssignGlobals fills these folder and subfolder names, and until it runs they are Nothing.
    ''' </summary>
    Public Dim Fw_strPelbeNoInfoFolder As String
    Public Dim Fw_strPelbeNoProgFolder As String
    Public Dim Fw_strPelbeNoHELPFolder As String
    Public Dim Fw_strPelbeNoMOTDFolder As String
    Public Dim Fw_strFolderBackSlash As String
    Public Dim Fw_strBIOSKETCH As String
    Public Dim Fw_strDATABASES As String
    Public Dim Fw_strEXPORTED As String
    Public Dim Fw_strPHOTOS_Family As String
    Public Dim Fw_strPHOTOS_Person As String
    Public Dim Fw_strIMAGES_Documents As String
    Public Dim Fw_strMOTD As String
    Public Dim Fw_Safekeeping As String

    Public Dim blnIsApplPathDevelopment As Boolean
    Public Dim Fw_strSoftwareCompany As String
    Public Dim Fw_strSoftwareCompany2 As String

    ''' <summary>
    ''' The upper bounds match the enum values, so an enum value can index these arrays directly;
    ''' AssignGlobals fills only slot 1 and up.
    ''' </summary>
    Public Dim Fw_strMessageOfTheDayTitles(5) As String
    Public Dim Fw_strScriptureOfTheDayTitles(7) As String
    Public Dim Fw_strPelbeNoSoftwarePackageTitles(3) As String
    Public Dim Fw_strMessageOfTheDayReleaseDate(5) As String
    Public Dim Fw_strScriptureOfTheDayReleaseDate(7) As String
    Public Dim Fw_strPelbeNoSoftwarePackageReleaseDate(3) As String

    Public Dim strFwMOTD_SoftwareProduct As String = ""
    Public Dim strFwMOTD_SoftwareProduct2 As String = ""
    Public Dim strFwMOTD_VersionName As String = ""
    Public Dim strFwMOTD_VersionYear As String = ""
    Public Dim strFwMOTD_VersionMajor As String = ""
    Public Dim strFwMOTD_VersionMinor As String = ""
    Public Dim strFwMOTD_Platform As String = ""
    Public Dim i16FwMOTD_ReleaseMonth As Int16 = 0
    Public Dim i16FwMOTD_ReleaseDay As Int16 = 0
    Public Dim i16FwMOTD_ReleaseYear As Int16 = 0
    Public Dim strFwMOTD_ReleaseDate As String = ""
    Public Dim strFwMOTD_Copyright As String = ""
    Public Dim strFwMOTD_CopyrightYear As String = ""
    Public Dim strFwMOTD_CopyrightCity As String = ""
    Public Dim strFwMOTD_ReportCopyright As String = ""
    Public Dim strFwMOTD_ProgramAuthor As String = ""
    Public Dim strFwMOTD_ProgFolder As String = ""
    Public Dim strFwMOTD_InfoFolder As String = ""
    Public Dim strFwMOTD_HelpFolder As String = ""
    Public Dim strFwMOTD_TrialInfoFolder As String = ""
    Public Dim strFwMOTD_CHM_HelpName As String = ""
    Public Dim strFwMOTD_GenlInfoName As String = ""
    Public Dim strFwMOTD_TrialInfoName As String = ""
    Public Dim strFwMOTD_CHM_HelpSpec As String = ""
    Public Dim strFwMOTD_GenlInfoSpec As String = ""
    Public Dim strFwMOTD_TrialInfoSpec As String = ""
    Public Dim FwMOTD_TrialFlag As Boolean = False
    Public Dim intMOTD_TrialDaysRemaining As Integer = 30
    Public Dim strMOTD_PurchaseDate As String = ""

#End Region

    ''' <summary>
    ''' Fills every shared title, release date and folder name and should be called once at startup
    ''' before any of those fields are read. A second call resets the program, help and message
    ''' folders to empty and the development flag to False.
    ''' </summary>
    Public Sub AssignGlobals()
        Dim I16 As Int16 = 0

        Fw_strSoftwareCompany = "PelbeNo"
        Fw_strSoftwareCompany2 = "Computer Software for the Family"

        ' Indexes follow enuMessageOfTheDaySelection, so slot 4 is the title for motdScripture.
        Fw_strMessageOfTheDayTitles(1) = "Software Tip"
        Fw_strMessageOfTheDayTitles(2) = "Famous Quotes"
        Fw_strMessageOfTheDayTitles(3) = "My Messages"
        Fw_strMessageOfTheDayTitles(4) = "Scriptures"
        Fw_strMessageOfTheDayTitles(5) = "Modern Day Prophet Quotes"

        ' Indexes follow enuScriptureOfTheDaySelection, and slot 7 pairs with sotdJSStory.
        Fw_strScriptureOfTheDayTitles(1) = "Old Testament"
        Fw_strScriptureOfTheDayTitles(2) = "New Testament (Acts through Revelation)"
        Fw_strScriptureOfTheDayTitles(3) = "Gospels Only (Matthew, Mark, Luke, and John)"
        Fw_strScriptureOfTheDayTitles(4) = "Another Testament"
        Fw_strScriptureOfTheDayTitles(5) = "Modern Scripture"
        Fw_strScriptureOfTheDayTitles(6) = "Ancient Scripture"
        Fw_strScriptureOfTheDayTitles(7) = "Restoration Scripture"

        ' Indexes follow the package enum, and the none value (0) stays without a title.
        Fw_strPelbeNoSoftwarePackageTitles(1) = "Family Software"
        Fw_strPelbeNoSoftwarePackageTitles(2) = "Family Loan Amortization"
        Fw_strPelbeNoSoftwarePackageTitles(3) = "Family Savings Forecaster"

        ' Release dates are held as strings with two-digit years, not as Date values.
        Fw_strMessageOfTheDayReleaseDate(1) = "11-13-16"
        Fw_strMessageOfTheDayReleaseDate(2) = "12-07-04"
        Fw_strMessageOfTheDayReleaseDate(3) = "11-13-16"
        Fw_strMessageOfTheDayReleaseDate(4) = "12-03-04"
        Fw_strMessageOfTheDayReleaseDate(5) = "12-03-04"

        Fw_strScriptureOfTheDayReleaseDate(1) = "01-17-05"
        Fw_strScriptureOfTheDayReleaseDate(2) = "12-03-04"
        Fw_strScriptureOfTheDayReleaseDate(3) = "12-03-04"
        Fw_strScriptureOfTheDayReleaseDate(4) = "12-03-04"
        Fw_strScriptureOfTheDayReleaseDate(5) = "12-03-04"
        Fw_strScriptureOfTheDayReleaseDate(6) = "12-03-04"
        Fw_strScriptureOfTheDayReleaseDate(7) = "12-03-04"

        Fw_strPelbeNoSoftwarePackageReleaseDate(1) = "11-13-16"
        Fw_strPelbeNoSoftwarePackageReleaseDate(2) = "11-13-16"
        Fw_strPelbeNoSoftwarePackageReleaseDate(3) = "11-13-16"

        ' These are bare subfolder names with no parent path or separator.
        Fw_strBIOSKETCH = "Fw_BIOSKETCH"
        Fw_strDATABASES = "Fw_DATABASES"
        Fw_strEXPORTED = "Fw_EXPORTED"
        Fw_strPHOTOS_Family = "Fw_PHOTOS_Family"
        Fw_strPHOTOS_Person = "Fw_PHOTOS_Person"
        Fw_strIMAGES_Documents = "Fw_IMAGES_Documents"
        Fw_strMOTD = "Fw_MESSAGE_OfTheDay"
        Fw_Safekeeping = "SafeKeeping"

        ' Only the info folder gets a fixed path here; the program, help and message folders start
        ' empty.
        Fw_strPelbeNoInfoFolder = "C:\PelbeNo"
        Fw_strPelbeNoProgFolder = ""
        Fw_strPelbeNoHELPFolder = ""
        Fw_strPelbeNoMOTDFolder = ""

        ' The separator Char becomes a one-character String, which is a backslash on Windows.
        Fw_strFolderBackSlash = System.IO.Path.DirectorySeparatorChar
        blnIsApplPathDevelopment = False

    End Sub

    ''' <summary>
    ''' The check ignores case and gives True only when the path holds both the projects-folder name
    ''' and "bin". "bin" can match inside a longer word, so a folder named Cabinet also satisfies
    ''' it.
    ''' </summary>
    Public Function IsApplicationPathDevelopment(strAppStartupPath As String) As Boolean
        Dim blnApplicationPathDevelopment As Boolean = False
        Dim strPath As String = UCase$(strAppStartupPath)

        If strPath.Contains(UCase$("VisualStudioProjects")) Then
            If strPath.Contains(UCase$("bin")) Then
                blnApplicationPathDevelopment = True
            End If
        End If

        Return blnApplicationPathDevelopment
    End Function

    ''' <summary>
    ''' Returns the first-run date as MM-DD-YYYY, kept under the FwMOTD key of the current user's
    ''' registry. While the "package" value is absent it returns the empty cache, so the next call
    ''' tries again.
    ''' </summary>
    Public Function FwMOTD_GetTrialPurchaseDate() As String ' 02-16-07
        ' Counts attempts across calls, both failed and successful, so that only the first two
        ' failures show a message box.
        Static I16 As Integer = 0
        Dim I16yr, I16mo, I16day, intTrialNumDays As Integer
        Dim strYr, strMo, strDay As String

        I16yr = 0 : I16mo = 0 : I16day = 0
        ' Serves as a fixed offset on each stored part and is never added to a date.
        intTrialNumDays = 20
        strYr = "" : strMo = "" : strDay = ""

        ' Static cache: once it is set, later calls return it without touching the registry.
        Static strFwMOTDTrialPurchaseDate As String = ""

        Dim strFwMOTDRegFolder As String = "\SOFTWARE\PelbeNo\FwMOTD"
        Dim strFwMOTDRegPath As String = ""
        Dim strFwMOTDValue As String = ""

        If strFwMOTDTrialPurchaseDate.Length > 0 Then
            Return strFwMOTDTrialPurchaseDate
        End If

        Try
            I16 += 1
            strFwMOTDRegPath = "HKEY_CURRENT_USER"
            ' When the key or the value is missing, GetValue gives Nothing, which skips the whole
            ' block.
            strFwMOTDValue = CStr(My.Computer.Registry.GetValue(strFwMOTDRegPath & strFwMOTDRegFolder, "package", Nothing))
            If Not strFwMOTDValue Is Nothing Then
                ' The year is reduced to years past 2000 before it is stored.
                I16yr = CInt(DateTime.Now.Year - 2000) : I16mo = DateTime.Now.Month : I16day = DateTime.Now.Day
                ' On the first run each of today's parts is stored minus 20, so month 3 is stored
                ' as -17.
                If My.Computer.Registry.GetValue(strFwMOTDRegPath & strFwMOTDRegFolder, "FTY", Nothing) Is Nothing Then
                    My.Computer.Registry.SetValue(strFwMOTDRegPath & strFwMOTDRegFolder, "FTY", I16yr - intTrialNumDays)
                    My.Computer.Registry.SetValue(strFwMOTDRegPath & strFwMOTDRegFolder, "FTM", I16mo - intTrialNumDays)
                    My.Computer.Registry.SetValue(strFwMOTDRegPath & strFwMOTDRegFolder, "FTD", I16day - intTrialNumDays)
                Else
                    ' Later runs add the offset back, so the result is always the first-run date:
                    ' -17 + 20 gives month 3 again.
                    I16yr = My.Computer.Registry.GetValue(strFwMOTDRegPath & strFwMOTDRegFolder, "FTY", Nothing) + intTrialNumDays
                    I16mo = My.Computer.Registry.GetValue(strFwMOTDRegPath & strFwMOTDRegFolder, "FTM", Nothing) + intTrialNumDays
                    I16day = My.Computer.Registry.GetValue(strFwMOTDRegPath & strFwMOTDRegFolder, "FTD", Nothing) + intTrialNumDays
                End If
                ' The year part plus 2000 is padded to four digits, and month and day to two, so
                ' month 3 becomes 03.
                strYr = (I16yr + 2000).ToString("000#") : strMo = I16mo.ToString("0#") : strDay = I16day.ToString("0#")
                strFwMOTDTrialPurchaseDate = strMo & "-" & strDay & "-" & strYr
            End If

        Catch ex As Exception
            If I16 <= 2 Then
                MessageBox.Show(ex.Message)
            End If
        End Try

        Return strFwMOTDTrialPurchaseDate ' do not try to return a date which is past .net range <<<<<<<<<
    End Function

    ''' <summary>
    ''' Shows the buy-now dialog modally and returns False when the dialog set its exit flag.
    ''' Application.Exit only asks the message loops to close, so the caller must stop its own work
    ''' on False.
    ''' </summary>
    Public Function FwFSF_BuyNow(oHvb As QuaneNex_ObjectHandles) As Boolean
        Dim frmBN As QuaneNex_MessageOfTheDayBuyNow
        Dim blnContinue As Boolean = True

        frmBN = New QuaneNex_MessageOfTheDayBuyNow
        frmBN.oHvb = oHvb
        frmBN.LoadText("When ready, click the button below to acquire a non trial version of this program.")
        frmBN.ShowDialog()

        If frmBN.blnMOTDApplicationExitFlag Then
            Application.Exit()
            blnContinue = False
        End If

        frmBN = Nothing

        Return blnContinue
    End Function

    ''' <summary>
    ''' Shows the trimmed lines centred in an output form with no control box, blocks the caller for
    ''' i16Seconds, closes the form and returns the caller's form to the front.
    ''' </summary>
    Public Function DisplayMessageUsingOutputForm(form As Form, strTitle As String, ByRef strMsgLines As System.Array, Optional i16Seconds As Int16 = 3) As Boolean ' 11-25-16
        Dim blnDisplayAborted As Boolean = False
        Dim dtStart As DateTime
        Dim dtNow As DateTime
        Dim dtEnd As DateTime
        Dim frmMessage As QuaneNex_OutputForm
        Dim i16FormHeight As Int16, i16FormWidth As Int16
        Dim i16Y As Int16, i16YIncrement As Int16
        Dim i16LenMsg As Int16
        Dim i16LongestLine As Int16 = 0
        Dim i16F As Int16
        Dim strBuf As String = ""
        Dim strFontName As String
        Dim dblMoveRight, dblMoveDown As Double

        i16FormHeight = form.Height
        i16FormWidth = form.Width

        ' Layout constants: a 20 px top margin and 32 px per line; i16Y then loses 7 per line in
        ' the loop.
        i16Y = 20 ' top border
        i16YIncrement = 32
        i16LenMsg = i16YIncrement ' bottom border

        ' A single pass finds the longest trimmed line and grows the height by 32 per line. For 3
        ' lines, i16LenMsg = 32 + 3*32 = 128 and i16Y = 20 - 21 = -1.
        For i16F = 0 To (strMsgLines.Length - 1)
            strBuf = strMsgLines(i16F).ToString.Trim
            If strBuf.Length > i16LongestLine Then i16LongestLine = strBuf.Length
            i16LenMsg += i16YIncrement
            i16Y -= 7
        Next i16F

        ' An empty array or all-blank lines leave i16LongestLine at 0, so no form is shown and
        ' there is no pause.
        If i16LongestLine > 0 Then

            frmMessage = New QuaneNex_OutputForm

            ' Estimates 10 px per character.
            i16LongestLine = i16LongestLine * 10

            ' Dividing by the form width and multiplying back cancels out, so the width is just
            ' chars*10 + 120; 30 characters give 420.
            dblMoveRight = i16LongestLine / i16FormWidth
            frmMessage.Width = CInt((dblMoveRight * i16FormWidth) + 120) ' add 120 to expand 'easily'

            ' The same cancellation makes the height i16LenMsg + i16Y, so 3 lines give 128 - 1 =
            ' 127, and AutoSize may still enlarge the form.
            dblMoveDown = i16LenMsg / i16FormHeight
            frmMessage.Height = CInt((dblMoveDown * i16FormHeight) + i16Y)

            frmMessage.WindowState = FormWindowState.Normal
            frmMessage.ShowInTaskbar = False
            frmMessage.StartPosition = FormStartPosition.CenterScreen '11-25-16

            frmMessage.SetWindowTitle(strTitle)

            frmMessage.BackColor = SystemColors.Window ' 11-25-16
            frmMessage.txtQuaneNex_OutputForm.TextAlign = HorizontalAlignment.Center
            strFontName = frmMessage.txtQuaneNex_OutputForm.Font.Name
            frmMessage.txtQuaneNex_OutputForm.Font = New Font(strFontName, 12)
            frmMessage.txtQuaneNex_OutputForm.ScrollBars = ScrollBars.None
            frmMessage.txtQuaneNex_OutputForm.WordWrap = False
            frmMessage.ControlBox = False ' 11-25-16
            frmMessage.AutoSize = True ' 11-25-16
            frmMessage.BringToFront() '11-25-16
            ' Uses Show rather than ShowDialog so the lines can be added afterwards and the timed
            ' loop below decides when the form closes.
            frmMessage.Show()

            For i16F = 0 To (strMsgLines.Length - 1)
                strBuf = strMsgLines(i16F).ToString.Trim
                frmMessage.DisplayNextLine(strBuf)
            Next i16F

            ' pause for seconds
            dtStart = Now
            dtNow = dtStart
            ' An i16Seconds of 0 or less ends the wait at once, so the form closes right after it
            ' is filled.
            dtEnd = dtStart.AddSeconds(i16Seconds)
            ' The calling thread waits in short sleeps until the end time, pumping messages so the
            ' form stays painted.
            Do While dtNow < dtEnd
                Threading.Thread.Sleep(50)
                Application.DoEvents()
                dtNow = Now
            Loop

            frmMessage.Close()
            frmMessage = Nothing

            form.BringToFront()

        End If

        Return blnDisplayAborted
    End Function

    ''' <summary>
    ''' Reads the last build date and time recorded in the program's _exe.xml download file through
    ''' the XML storage object and hands both back through the ByRef arguments.
    ''' </summary>
    Private Sub ReadEXEDateTime(oHvb As QuaneNex_ObjectHandles, strAppAcronym As String, ByRef strEXEXMLDate As String, ByRef strEXEXMLTime As String)

        Dim strXMLFileSpec As String = "C:\PelbeNo\Fw_DOWNLOADS\" & strAppAcronym & "_exe.xml"

        strEXEXMLDate = oHvb.GetObj(enuObjectHandle.ohXMLStorage).Retrieve(strXMLFileSpec, "LastBuild", "Date", "") '01-03-14
        strEXEXMLTime = CStr(oHvb.GetObj(enuObjectHandle.ohXMLStorage).Retrieve(strXMLFileSpec, "LastBuild", "Time", "")) '01-03-14

    End Sub

    ''' <summary>
    ''' Launches the program named by strAppAcronym or offers to install it. When this program runs
    ''' from a path containing \Projects\, the search starts with the build outputs; otherwise only
    ''' the two program-files locations are checked.
    ''' </summary>
    Public Sub ShellToFwXXX(oHvb As QuaneNex_ObjectHandles, strAppName As String, strAppAcronym As String, Optional blnTrialVersion As Boolean = False)
        Dim i16UseThisOne As Int32 = -1
        Dim strEXEs(0 To 4) As String ' names of programs to invoke
        Dim I16 As Int32
        Dim i16Start As Int32 = 0
        Dim strMSISpec As String
        Dim strMSI As String
        Dim blnFileIsANewerFileThan As Boolean
        Dim blnEXEFileIsNewerThanMSI As Boolean
        Dim strEXEToLaunch As String

        ' Slots 0 and 1 are build outputs and slots 2 and 3 are install folders, with the (x86)
        ' folder checked before the plain one.
        strEXEs(0) = "C:\Users\PelbeNo\Visual Studio\dotNet\Projects\" & strAppAcronym & "\" & strAppAcronym & "\bin\Debug\" & strAppAcronym & ".exe" ' f9B.exe
        strEXEs(1) = "C:\Users\PelbeNo\Visual Studio\dotNet\Projects\" & strAppAcronym & "\" & strAppAcronym & "\bin\" & strAppAcronym & ".exe" ' f9B.exe
        strEXEs(2) = "C:\Program Files (x86)\PelbeNo\" & strAppAcronym & "\" & strAppAcronym & ".exe" ' f9B.exe
        strEXEs(3) = "C:\Program Files\PelbeNo\" & strAppAcronym & "\" & strAppAcronym & ".exe" ' f9B.exe

        strMSI = ""
        ' For acronym ABC this gives ABCTRIALSetup.msi for a trial and ABCSetup.msi otherwise.
        If blnTrialVersion Then
            strMSI = strAppAcronym & "TRIALSetup.msi"
        Else ' not a trial version
            strMSI = strAppAcronym & "Setup.msi"
        End If
        strMSISpec = "C:\PelbeNo\Fw_DOWNLOADS\" & strMSI

        ' Find out which file is in use ...

        If Not Application.ExecutablePath.Contains("\Projects\") Then ' not in a Visual Studio .net Project being developed
            i16Start = 2
        End If

        ' The first candidate that exists wins, and i16UseThisOne stays -1 when none exists.
        For I16 = i16Start To 3
            If FileIO.FileSystem.FileExists(strEXEs(I16)) Then
                i16UseThisOne = I16
                Exit For
            End If
        Next I16

        blnFileIsANewerFileThan = False
        blnEXEFileIsNewerThanMSI = False
        strEXEToLaunch = ""

        ' Installed mode launches the program found, unless the installer is newer than it and the
        ' recorded build date is also later than the program's file date; in that case control
        ' falls through to the re-install prompt.
        If i16Start = 2 Then
            If i16UseThisOne > -1 Then
                strEXEToLaunch = strEXEs(i16UseThisOne)
                Dim strEXEXMLDate As String = ""
                Dim strEXEXMLTime As String = ""
                ' Gives False when the installer or the program file is missing, so a missing
                ' installer still leads to a launch. It also returns the program's file date and
                ' time for the second comparison.
                blnFileIsANewerFileThan = IsFile1NewerThanFile2(oHvb, strMSISpec, strEXEToLaunch, strEXEXMLDate, strEXEXMLTime)
                If blnFileIsANewerFileThan Then
                    Dim strMSITimeStamp As String = ""
                    Dim strEXETimeStamp As String = ""
                    ' Despite their names, these receive the build date and time recorded in the
                    ' XML file.
                    ReadEXEDateTime(oHvb, strAppAcronym, strMSITimeStamp, strEXETimeStamp)
                    ' The comparison is by date only; True means the recorded build is later than
                    ' the installed program's file date.
                    blnEXEFileIsNewerThanMSI = IsDateTime1NewerThanDateTime2(strMSITimeStamp, strEXETimeStamp, strEXEXMLDate, strEXEXMLTime)
                    If Not blnEXEFileIsNewerThanMSI Then
                        Shell(strEXEs(i16UseThisOne), AppWinStyle.NormalFocus) ' strEXEs(i16UseThisOne)
                        Exit Sub
                    End If
                Else
                    Shell(strEXEs(i16UseThisOne), AppWinStyle.NormalFocus) ' strEXEs(i16UseThisOne)
                    Exit Sub
                End If
            End If
        Else
            ' Development mode launches only a build output (slot 0 or 1); finding only an
            ' installed copy, or nothing at all, goes on to the install prompt.
            If i16UseThisOne = 0 Or i16UseThisOne = 1 Then
                strEXEToLaunch = strEXEs(i16UseThisOne)
                Shell(strEXEToLaunch, AppWinStyle.NormalFocus) ' strEXEs(i16UseThisOne)
                Exit Sub
            End If
        End If

        ' Reached only when nothing was launched. After a successful install the program is not
        ' started, and the user must click again.
        If LaunchInstall(strMSI, strAppName, strAppAcronym, blnEXEFileIsNewerThanMSI) Then
            MessageBox.Show("Click '" & strAppAcronym & "' again to launch it.")
        Else
            MessageBox.Show("You must first install " & strAppAcronym & " by running " & strMSI & " which is located in the C:\PelbeNo\Fw_DOWNLOADS folder.")
        End If

    End Sub

    ''' <summary>
    ''' Compares MM-DD-YYYY dates field by field from the year down and gives True only when the
    ''' first is strictly later, so equal values give False. An empty date on either side gives
    ''' False, and shorter strings make Substring throw. Times are two-digit fields at positions 0,
    ''' 3 and 6 and are compared only when blnCompareTimeAlso is set and the dates match.
    ''' </summary>
    Private Function IsDateTime1NewerThanDateTime2(strDate1 As String, strTime1 As String, strDate2 As String, strTime2 As String, Optional blnCompareTimeAlso As Boolean = False) As Boolean ' 05-10-14
        Dim blnIsNewerThan As Boolean = False

        If strDate1.Length > 0 And strDate2.Length > 0 Then
            ' compare yrs
            Dim i16yr1 As Int16 = CInt(strDate1.Substring(6, 4))
            Dim i16yr2 As Int16 = CInt(strDate2.Substring(6, 4))
            ' An earlier year ends the comparison as False without looking at the months; with
            ' equal years, months 05 against 04 give True.
            If Not i16yr1 > i16yr2 Then
                If i16yr1 = i16yr2 Then ' compare mos
                    Dim i16mo1 As Int16 = CInt(strDate1.Substring(0, 2))
                    Dim i16mo2 As Int16 = CInt(strDate2.Substring(0, 2))
                    If Not i16mo1 > i16mo2 Then
                        If i16mo1 = i16mo2 Then ' compare days
                            Dim i16day1 As Int16 = CInt(strDate1.Substring(3, 2))
                            Dim i16day2 As Int16 = CInt(strDate2.Substring(3, 2))
                            If Not i16day1 > i16day2 Then
                                If i16day1 = i16day2 Then ' compare times
                                    ' With the default of False, two dates on the same day compare
                                    ' as not newer, whatever their times.
                                    If blnCompareTimeAlso Then
                                        If strTime1.Length > 0 And strTime2.Length > 0 Then
                                            Dim i16hr1 As Int16 = CInt(strTime1.Substring(0, 2))
                                            Dim i16hr2 As Int16 = CInt(strTime2.Substring(0, 2))
                                            If Not i16hr1 > i16hr2 Then
                                                If i16hr1 = i16hr2 Then ' compare mins
                                                    Dim i16min1 As Int16 = CInt(strTime1.Substring(3, 2))
                                                    Dim i16min2 As Int16 = CInt(strTime2.Substring(3, 2))
                                                    If Not i16min1 > i16min2 Then
                                                        If i16min1 = i16min2 Then ' compare secs
                                                            Dim i16sec1 As Int16 = CInt(strTime1.Substring(6, 2))
                                                            Dim i16sec2 As Int16 = CInt(strTime2.Substring(6, 2))
                                                            If i16sec1 > i16sec2 Then
                                                                blnIsNewerThan = True
                                                            End If ' If i16sec1 > i16sec2 Then
                                                        End If ' If i16min1 = i16min2 Then
                                                    Else ' If Not i16min1 > i16min2 Then
                                                        blnIsNewerThan = True
                                                    End If ' If Not i16min1 > i16min2 Then
                                                End If ' If i16hr1 = i16hr2 Then
                                            Else ' If Not i16hr1 > i16hr2 Then
                                                blnIsNewerThan = True
                                            End If ' If Not i16hr1 > i16hr2 Then
                                        End If ' If strTime1.Length > 0 And strTime2.Length > 0 Then
                                    End If ' If blnCompareTimeAlso Then
                                End If ' If i16day1 = i16day2 Then ' compare times
                            Else ' If Not i16day1 > i16day2 Then
                                blnIsNewerThan = True
                            End If ' If Not i16day1 > i16day2 Then
                        End If ' If i16mo1 = i16mo2 Then ' compare days
                    Else ' If Not i16mo1 > i16mo2 Then
                        blnIsNewerThan = True
                    End If ' If Not i16mo1 > i16mo2 Then
                End If  ' If i16yr1 = i16yr2 Then ' compare mos
            Else ' If Not i16yr1 > i16yr2 Then
                blnIsNewerThan = True ' is newer than
            End If ' If Not i16yr1 > i16yr2 Then
        End If ' If strDate1.Length > 0 And strDate2.Length > 0 Then

        Return blnIsNewerThan
    End Function

    ''' <summary>
    ''' Gets both file dates from the file-methods object and compares file1 against file2. A blank
    ''' or missing file gives False and leaves strFile2Date and strFile2Time as passed; otherwise
    ''' those ByRef arguments return file2's date and time.
    ''' </summary>
    Private Function IsFile1NewerThanFile2(oHvb As QuaneNex_ObjectHandles, strFileSpec1 As String, strFileSpec2 As String, Optional ByRef strFile2Date As String = "", Optional ByRef strFile2Time As String = "", Optional blnCompareTimeAlso As Boolean = False) As Boolean ' 05-10-14
        Dim blnIsNewerThan As Boolean = False

        If strFileSpec1.Trim.Length > 0 And strFileSpec2.Trim.Length > 0 Then
            If FileIO.FileSystem.FileExists(strFileSpec1) Then
                If FileIO.FileSystem.FileExists(strFileSpec2) Then
                    Dim strFile1Date As String = ""
                    Dim strFile1Time As String = ""
                    ' GetFileDate returns the date and hands the time back through its second
                    ' argument, and the date must fit the MM-DD-YYYY slicing in
                    ' IsDateTime1NewerThanDateTime2.
                    strFile1Date = oHvb.GetObj(enuObjectHandle.ohFileMethods).GetFileDate(strFileSpec1, strFile1Time)
                    ' get the date of file1
                    strFile2Date = oHvb.GetObj(enuObjectHandle.ohFileMethods).GetFileDate(strFileSpec2, strFile2Time)
                    ' get the date of file2
                    blnIsNewerThan = IsDateTime1NewerThanDateTime2(strFile1Date, strFile1Time, strFile2Date, strFile2Time, blnCompareTimeAlso)
                End If
            End If
        End If

        Return blnIsNewerThan
    End Function

    ''' <summary>
    ''' Asks the user to install or re-install, then runs the .msi from the downloads folder and
    ''' waits for it to finish. Gives False when the user answers No or when no installer process
    ''' could be started.
    ''' </summary>
    Private Function LaunchInstall(strMSI As String, strAppName As String, strAppAcronym As String, Optional ByRef blnEXENewer As Boolean = False) As Boolean
        Dim blnInstallLaunched As Boolean = False
        Dim dlgResult As DialogResult = DialogResult.None
        Dim dtNow As DateTime = Now
        Dim i16yr As Int16 = Now.Year
        Dim strYr As String = Format$(CStr(i16yr), "000#")
        ' The quarter comes from the month: 1-3 gives 1, 4-6 gives 2, 7-9 gives 3 and 10-12 gives
        ' 4, so month 8 gives 3.
        Dim i16qtr As Int16 = 1
        Dim i16mo As Int16 = Now.Month
        If i16mo > 3 Then i16qtr = 2
        If i16mo > 6 Then i16qtr = 3
        If i16mo > 9 Then i16qtr = 4
        Dim strQtr As String = Format$(CStr(i16qtr), "#")
        Dim strLicKey As String
        ' The key text places the four-digit year straight before the quarter digit.
        strLicKey = "You may use the license key that came with your purchase, or you may substitute this license key: " & " Fw " & " " & strYr & strQtr & " " & " XXX " & " " & "7342516" & vbCrLf
        strLicKey &= "   where XXX is the abbreviation for the current month, e.g., JAN, FEB, MAR, etc. " & vbCrLf
        strLicKey &= "   ( please write down the key if you choose to proceed )" & vbCrLf & vbCrLf

        ' blnEXENewer only picks the wording of the prompt; it is read but never set.
        If blnEXENewer Then ' 07-06-14
            dlgResult = MessageBox.Show("There is a newer version of " & strAppName & "." & vbCrLf & vbCrLf & strLicKey & "Proceed with " & strAppName & " re-install?", "Re-Install " & strAppAcronym & "?", MessageBoxButtons.YesNo)
        Else
            dlgResult = MessageBox.Show("You must first install " & strAppName & "." & vbCrLf & vbCrLf & strLicKey & "Install " & strAppName & "?", "Install " & strAppAcronym & "?", MessageBoxButtons.YesNo)
        End If

        If dlgResult = DialogResult.Yes Then
            Try
                Using myProcess As Process = Process.Start("C:\PelbeNo\Fw_DOWNLOADS\" & strMSI)
                    Dim processId As Integer = myProcess.Id
                    ' Blocks the calling thread until the installer exits, and the exit code only
                    ' goes to the console.
                    myProcess.WaitForExit()
                    Dim ExitCode As Integer = -1
                    If myProcess.HasExited Then
                        ExitCode = myProcess.ExitCode
                    End If
                    Console.WriteLine("Process with ID " & processId & " terminated with exit code " & ExitCode)
                End Using
                ' The result is True whenever the installer started, whatever its exit code.
                blnInstallLaunched = True
            Catch ex As System.ComponentModel.Win32Exception
                ' No installer could be started: False, so the caller says where to find it.
            End Try
        End If

        Return blnInstallLaunched
    End Function

    ''' <summary>
    ''' Pauses in 0.5 s steps, pumping messages and raising Application.Idle after each step. A
    ''' value of 4 gives about 2 s plus event time, and 0 or less returns at once.
    ''' </summary>
    Public Sub SleepForThisManyHalfSeconds(intHalfSecondsToSleep As Integer)
        Dim i16Cnt As Integer

        If intHalfSecondsToSleep > 0 Then
            For i16Cnt = intHalfSecondsToSleep To 1 Step -1
                Threading.Thread.Sleep(500) '        ' Pause for Input 0.5 seconds
                Application.DoEvents() ' CAUTION: expect this to slow the pause being set
                Application.RaiseIdle(New System.EventArgs)
            Next i16Cnt
        End If

    End Sub

    ''' <summary>
    ''' Passes every option to the custom input form and returns its strReturnValue only when the
    ''' dialog closes with OK; any other result returns the empty initial buffer.
    ''' </summary>
    Public Function InputBoxForString(strPrompt As String, Optional strTitle As String = "", Optional blnNumericRequired As Boolean = False, Optional blnUseHelpButton As Boolean = False, Optional strHelpText As String = "", Optional strDefaultResponse As String = "", Optional blnUpperCaseRequired As Boolean = False, Optional i16xPos As Int16 = 0, Optional i16yPos As Int16 = 0) As String
        Dim strBuf As String = ""
        Dim frmInBx As QuaneNex_CustomInputBoxForString

        frmInBx = New QuaneNex_CustomInputBoxForString
        frmInBx.strPrompt = strPrompt
        frmInBx.strTitle = strTitle
        frmInBx.strDefaultResponse = strDefaultResponse
        frmInBx.blnNumericRequired = blnNumericRequired
        frmInBx.blnUpperCaseRequired = blnUpperCaseRequired
        frmInBx.blnUseHelpButton = blnUseHelpButton
        frmInBx.strHelpText = strHelpText
        frmInBx.i16xPos = i16xPos
        frmInBx.i16yPos = i16yPos
        If frmInBx.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strBuf = frmInBx.strReturnValue
        End If
        frmInBx.Close()
        frmInBx = Nothing

        Return strBuf
    End Function

    ''' <summary>
    ''' Returns a new bitmap of the same size with alpha scaled by imgOpac. The ColorMatrix starts
    ''' as identity and Matrix33 multiplies alpha, so 0.5 halves it, 1 keeps it and 0 makes the
    ''' image fully transparent. imgPic is left unchanged, and the caller owns the result.
    ''' </summary>
    Public Function SetImgOpacity(imgPic As Image, imgOpac As Single) As Image
        Dim b As New Bitmap(imgPic.Width, imgPic.Height)
        Dim g As Graphics = Graphics.FromImage(b)
        Dim a As New System.Drawing.Imaging.ColorMatrix()
        Dim ia As New System.Drawing.Imaging.ImageAttributes()

        a.Matrix33 = imgOpac
        ia.SetColorMatrix(a, System.Drawing.Imaging.ColorMatrixFlag.[Default], System.Drawing.Imaging.ColorAdjustType.Bitmap)

        g.DrawImage(imgPic, New Rectangle(0, 0, b.Width, b.Height), 0, 0, imgPic.Width, imgPic.Height, GraphicsUnit.Pixel, ia)
        g.Dispose()
        ia.Dispose()

        Return b
    End Function

End Module
