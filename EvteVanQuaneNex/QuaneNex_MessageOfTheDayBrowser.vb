' Runs a form that shows one message-of-the-day file through clsQuaneNex_MessageOfTheDayFileIO
' and, in update mode, edits it. Record 1 of the file is a header holding the last shown record
' number and a file date. Records 2 onward are messages, and each one's strDay is its record
' number minus one. Load opens the file, reads or creates the header, maps the 27 field slots to
' controls and shows lngLastRcNo. Each record flows from the file object into the strOrigValues
' snapshot and the controls, then back through RestoreOrigValues and CopyControlsToValues on save.
' Navigation saves before moving, and OnClosing saves, advances the pointer, rewrites the header
' and closes the file.
Option Explicit On
Imports EvteVan.QuaneNex.modQuaneNex_Shared_Main
Public Class QuaneNex_MessageOfTheDayBrowser

  '**********************************************************************************
  '*  ByRef Params: eMOTD as enuMessageOfTheDaySelection
  '*                eSOTD as enuScriptureOfTheDaySelection
  '*                eFWSW as enuPelbeNoSoftwarePackage
  '**********************************************************************************
  Public eMOTD As enuMessageOfTheDaySelection
  ''' <summary>
  ''' eSOTD and eFWSW matter only for the scripture and software-tip selections. They help pick the
  ''' file, the second title label and the release-date slot that GetFileDate and SetFileDate use.
  ''' All three selection values are written as short numbers into every record this form adds or
  ''' updates.
  ''' </summary>
  Public eSOTD As enuScriptureOfTheDaySelection
  Public eFWSW As enuPelbeNoSoftwarePackage
  ''' <summary>
  ''' Set by the caller before the form loads. Stand-alone mode forces update mode for the
  ''' my-messages selection and relabels OK as Exit. It is also the only mode in which cmdOk,
  ''' cmdCancel and cmdAbout do anything.
  ''' </summary>
  Public blnStandAloneMode As Boolean
  ''' <summary>
  ''' When True, SaveLastRecord writes the record on screen and the text-change handlers reveal
  ''' Save. The deleted-record searches also accept every record instead of skipping those marked D.
  ''' LoadControls can switch this on for the my-messages selection even if the caller left it off.
  ''' </summary>
  Public blnUpdateMode As Boolean
  ''' <summary>
  ''' For the my-messages selection, browse-only hides the reference box and stretches the message
  ''' area. In every selection it keeps Add hidden and stops the text-change handlers from revealing
  ''' Save.
  ''' </summary>
  Public blnBrowseOnly As Boolean
  ''' <summary>
  ''' Set only when AssignFileSpec produced an empty file spec; the form then closes from inside
  ''' Load.
  ''' </summary>
  Public blnMOTDNotFound As Boolean
  ''' <summary>
  ''' Help file path and topic, shared by OnHelpRequested and cmdHelp_Click_1; both are built in
  ''' Initialize.
  ''' </summary>
  Public strCHM As String
  Public strHelpSpec As String
  ''' <summary>
  ''' Passed to and from the options dialog in cmdCancel_Click. When chkTest is unchecked, it also
  ''' lets the field editors come back even when Add is hidden.
  ''' </summary>
  Public blnCandyRee1 As Boolean = False
  ''' <summary>
  ''' blnAbout makes EnableControls show cmdAbout. cmdAbout_Click sets blnAboutClicked, which
  ''' nothing in this form reads afterwards.
  ''' </summary>
  Public blnAbout As Boolean = False
  Public blnAboutClicked As Boolean = False
  ''' <summary>
  ''' Guards OnClosing. When the file never opened, closing must not save, rewrite record 1 or call
  ''' DestroyObjects, which needs oMOTDFileIO.
  ''' </summary>
  Private blnStartupProblems As Boolean = False
  ''' <summary>
  ''' Highest field slot. The control and value arrays below use it as their upper bound, so they
  ''' hold slots 0 to 27, and slot 0 (fieldNone) is never assigned a control.
  ''' </summary>
  Private Const ci16MaxMOTDFields As Int16 = 27
  ''' <summary>
  ''' The single file object the form reads and writes through. Its string fields hold whichever
  ''' record was read last or is about to be written, so every ReadMOTDRecord call replaces what the
  ''' previous one loaded.
  ''' </summary>
  Private oMOTDFileIO As clsQuaneNex_MessageOfTheDayFileIO
  ''' <summary>
  ''' Indexed by enuMOTDFields and filled in LoadControls. Slots with no editor of their own all
  ''' point at the same hidden txtDummy1, so every slot holds a control and writes to those slots
  ''' land in one box.
  ''' </summary>
  Private txtField(ci16MaxMOTDFields) As System.Windows.Forms.TextBox
  ''' <summary>
  ''' Same idea for labels: slots with no label of their own share lblDummy1.
  ''' </summary>
  Private lblField(ci16MaxMOTDFields) As System.Windows.Forms.Label
  Private ttpFwFR_MessageOfTheDayBrowser As System.Windows.Forms.ToolTip
  ''' <summary>
  ''' Stays False until the very end of Load. Text assignments made while loading therefore don't
  ''' reveal Save, and chkTest changes before that point are ignored.
  ''' </summary>
  Private blnInitialLoadComplete As Boolean
  ''' <summary>
  ''' Highest record number, refreshed from lngHighMOTDRecord after opening and after each add. 0
  ''' means no header yet, 1 means only the header, 2 means one message, and navigation needs at
  ''' least 3.
  ''' </summary>
  Private lngHiMOTDRcNo As Long
  ''' <summary>
  ''' Record number on screen and the one SaveLastRecord writes; 1 or less means no message is
  ''' loaded. OnClosing stores its advanced value in the header, and Load reads it back on the next
  ''' start.
  ''' </summary>
  Private lngLastRcNo As Long
  ''' <summary>
  ''' Insert position captured in cmdAdd_Click before AddRecord moves lngLastRcNo to the newly
  ''' appended record.
  ''' </summary>
  Private lngCurrentRcNo As Long
  ''' <summary>
  ''' Snapshot of the record as read, taken in LoadOrigValues. WasLastRecordChanged compares the
  ''' controls against it. UpdateLastRecord restores it first, so fields without an editor are
  ''' written back unchanged.
  ''' </summary>
  Private strOrigValues(ci16MaxMOTDFields) As String
  ''' <summary>
  ''' Holds one record's values for the copy and insert actions in cmdAdd_Click. CopyMOTDValues
  ''' fills it and RestoreCopyValues puts it back into the file object.
  ''' </summary>
  Private strCopyValues(ci16MaxMOTDFields) As String
  ''' <summary>
  ''' File name without its path; in update mode it is appended in brackets to whichever title label
  ''' is in use.
  ''' </summary>
  Private strBaseName As String
  ''' <summary>
  ''' Top and bottom of the message box in its normal layout. LoadControls may move them, and
  ''' chkTest_CheckedChanged uses them to restore or stretch the box.
  ''' </summary>
  Private i16MessageTextTop As Short
  Private i16MessageTextBottom As Short
  ''' <summary>
  ''' Set in Load when the opened file spec contains MOTD03. DestroyObjects then copies the file
  ''' into the SafeKeeping folder before closing it.
  ''' </summary>
  Private blnBackupMOTD03 As Boolean = False
  '********************************************************************
  ' Object Variables
  '********************************************************************
  ' 5-3-10  Member variables for initialization
  Private mvarP_oObjectHandles_vb As QuaneNex_ObjectHandles
  ' 5-24-08  Added RS version to VB version
  Private mvarP_oObjectHandles_rs As EvteVanRS.EvteVanRS_ObjectHandles
  ' 5-3-10  Added CS version to VB version
  Private mvarP_oObjectHandles_cs As EvteVanCS.EvteVanCS_ObjectHandles
  '********************************************************************
  ' Religion Preferences Member Variables
  '********************************************************************
  Private mvarP_blnShowAllChoicesRegardlessOfReligPref As Boolean
  ''' <summary>
  ''' These preference flags are only carried to and from the options dialog in cmdCancel_Click;
  ''' nothing else in the form reads them.
  ''' </summary>
  Private mvarP_blnLDSReligPref As Boolean
  Private mvarP_blnCHRReligPref As Boolean
  Private mvarP_blnJEWReligPref As Boolean

  ''' <summary>
  ''' Initialize touches btnBuyNow, so it must run after InitializeComponent has created the
  ''' controls. components is given a new container first, because LoadToolTips only creates the
  ''' tooltip when it is not Nothing.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    components = New System.ComponentModel.Container
    ' Initialize runs inside New, so settings the caller assigns after construction, such as
    ' blnStandAloneMode or blnUpdateMode, are not reset by it.
    frmFwFR_MessageOfTheDayBrowser_Initialize()

    'Form Variables must be initialized outside of frmFwFR_MessageOfTheDayBrowser_Initialize
    ' or else they will be set to Nothing AFTER Initialize is executed
    blnInitialLoadComplete = False

  End Sub

    ''' <summary>
    ''' Object handles assigned by the caller before the form is shown. Load passes oHvb and oHcs to
    ''' the file object, and LoadResources needs oHrs, so all three have to be set before Load runs.
    ''' </summary>
    Public Property oHvb() As QuaneNex_ObjectHandles
        Set(ByVal Value As QuaneNex_ObjectHandles)
            ' 5-11-14 - overriden in utilityVB
            mvarP_oObjectHandles_vb = Value
        End Set
        Get
            oHvb = mvarP_oObjectHandles_vb
        End Get
    End Property

    ''' <summary>
    ''' oHrs supplies the form icon in LoadResources and is passed on to the options dialog.
    ''' </summary>
    Public Property oHrs() As EvteVanRS.EvteVanRS_ObjectHandles
        Set(ByVal Value As EvteVanRS.EvteVanRS_ObjectHandles)
            ' 5-24-08 - RS
            mvarP_oObjectHandles_rs = Value
        End Set
        Get
            oHrs = mvarP_oObjectHandles_rs
        End Get
    End Property

    ''' <summary>
    ''' oHcs supplies GetBaseNameFromPath, DirectoryExists and CreateDirectory, and it is given to
    ''' every file object this form creates.
    ''' </summary>
    Public Property oHcs() As EvteVanCS.EvteVanCS_ObjectHandles
        Set(ByVal Value As EvteVanCS.EvteVanCS_ObjectHandles)
            ' 5-3-10 - CS
            mvarP_oObjectHandles_cs = Value
        End Set
        Get
            oHcs = mvarP_oObjectHandles_cs
        End Get
    End Property

    ''' <summary>
    ''' Resets the state fields to browse defaults and builds the help path from the shared help
    ''' folder. Both value arrays are emptied so their slots are never Nothing. Buy Now stays
    ''' visible only when FwMOTD_TrialFlag is set.
    ''' </summary>
    Private Sub frmFwFR_MessageOfTheDayBrowser_Initialize()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* ByVal Params: None
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


        lngLastRcNo = 0
        lngCurrentRcNo = 0
        blnStandAloneMode = False
        blnUpdateMode = False
        blnBrowseOnly = False
        blnMOTDNotFound = False
        mvarP_blnLDSReligPref = False
        mvarP_blnCHRReligPref = False
        mvarP_blnJEWReligPref = False
        blnBackupMOTD03 = False
        strCHM = Fw_strPelbeNoHELPFolder & Fw_strFolderBackSlash & "PelbeNo.CHM"
        strHelpSpec = "/HTM/Forms/Fw_MessageOfTheDayBrowser.htm"

        ClearOrigValues()
        ClearCopyValues()
        ' With FwMOTD_TrialFlag off, the purchase button is hidden for the life of the form.
        If Not FwMOTD_TrialFlag Then
            btnBuyNow.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The loading order matters. The file object must be open before LoadControls, which uses
    ''' strBaseName and lngHiMOTDRcNo. LoadData needs lngLastRcNo, which comes from record 1.
    ''' EnableControls needs the final record count.
    ''' </summary>
    Private Sub frmFwFR_MessageOfTheDayBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* ByVal Params: sender
        '*               e
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim strFileDateFromRecord1 As String
        Dim strFileDateAfterRetrieved As String = ""

        '******************************************
        'Steps to Load Form
        '   1.  Load Resources
        '   2.  Load Controls
        '  
        '******************************************
        frmFwFR_MessageOfTheDayBrowser_LoadResources()
        ' A new file object is made on each load. The handles are assigned before AssignFileSpec,
        ' which picks the file from the three selection values.
        oMOTDFileIO = New clsQuaneNex_MessageOfTheDayFileIO
        '2-12-10  Replace Owner with OwnerCS & Manager with ManagerVB
        oMOTDFileIO.oHcs = oHcs
        oMOTDFileIO.oHvb = oHvb
        oMOTDFileIO.AssignFileSpec(eMOTD, eSOTD, eFWSW)
        ' An empty spec means the selection has no file; the Else branch at the bottom reports
        ' this and closes the form.
        If oMOTDFileIO.P_strFileSpec.Length > 0 Then
            ' The MOTD03 check only arms the backup; the backup itself happens in DestroyObjects
            ' when the form closes.
            If oMOTDFileIO.P_strFileSpec.Contains("MOTD03") Then
                blnBackupMOTD03 = True
            End If
            ' When the open fails, blnStartupProblems is set, so OnClosing skips every file
            ' operation.
            If oMOTDFileIO.OpenMOTDFile() Then
                ' strBaseName is taken here, while the spec is known, for the update-mode title in
                ' LoadControls.
                strBaseName = oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMethods).GetBaseNameFromPath(oMOTDFileIO.P_strFileSpec.Trim)
                RefreshHiMOTDRcNo()
                ' lngHiMOTDRcNo > 0 means the header exists. Record 1 keeps the last shown record
                ' number in strMainBookRefPageNumber and the file date in strVoiceOf.
                If lngHiMOTDRcNo > 0 Then
                    'Read record 1 to get the today's day that is used as the 1st message of the day slide
                    oMOTDFileIO.ReadMOTDRecord(1)
                    '********************************************************************************************************
                    '*  Create Microsoft "Message Of The Day" file keeping the file date at the end of 'Record 1'
                    '********************************************************************************************************
                    strFileDateFromRecord1 = oMOTDFileIO.strMainBookRefPageNumber
                    ' GetFileDate is called for its side effect. A non-empty date from record 1
                    ' goes into the shared release-date array, which LoadControls reads next for
                    ' the title.
                    GetFileDate(oMOTDFileIO.strVoiceOf)
                    ' A stored number that is not numeric leaves lngLastRcNo at the 0 set in
                    ' Initialize, so LoadData shows nothing until the user navigates or adds.
                    If IsNumeric(strFileDateFromRecord1) Then
                        lngLastRcNo = CLng(strFileDateFromRecord1)
                    End If
                Else
                    '********************************************************************************************************
                    '*  Create Microsoft "Message Of The Day" file keeping the file create date at the end of 'Record 1'
                    '********************************************************************************************************
                    lngLastRcNo = 1
                    UpdateLastRcNo(enuWriteMode.wmAdding)
                    RefreshHiMOTDRcNo()
                End If
                ' LoadControls runs after the counts are known, because the empty-file prompts and
                ' Add visibility depend on lngHiMOTDRcNo.
                frmFwFR_MessageOfTheDayBrowser_LoadControls()


                frmFwFR_MessageOfTheDayBrowser_LoadToolTips()


                ' Shows record lngLastRcNo. EnableControls then hides the navigation buttons when
                ' there are fewer than two messages.
                frmFwFR_MessageOfTheDayBrowser_LoadData()


                frmFwFR_MessageOfTheDayBrowser_EnableControls()
            Else
                ' blnStartupProblems is set here as well, so closing this instance touches no
                ' file.
                MsgBox("Startup Problems.  Make sure another instance of this program isn't already running.  If so, please click Exit to close this instance.")
                'Client was probably cancelled at startup because it couldn't instantiate the server.
                blnStartupProblems = True
            End If
        Else
            ' The selection is reported by its number, because the enum value is joined to the
            ' text.
            MsgBox("MOTD Selection '" & eMOTD & "' Not Found")
            blnMOTDNotFound = True
            ' Nothing was opened, so OnClosing must not save or write the header.
            blnStartupProblems = True
            Me.Close()
        End If

        ' This runs on every path, including the failed ones, so an unopened stand-alone form
        ' still shows Exit.
        If blnStandAloneMode Then
            cmdOk.Text = "Exit"
        End If
        ' Only from this point do the TextChanged handlers and chkTest_CheckedChanged react to
        ' changes.
        blnInitialLoadComplete = True
    End Sub

    ''' <summary>
    ''' Sets the form icon through the resource handle, so oHrs must be assigned before the form
    ''' loads.
    ''' </summary>
    Private Sub frmFwFR_MessageOfTheDayBrowser_LoadResources()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* ByVal Params: None
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Me.Icon = oHrs.GetObj(EvteVanRS.enuObjectHandle.ohMethods).EvteVanGetIconFromRes("Fw_MOTD") 'returns 'Fw_Motd' from imgcollection.Resx
    End Sub

    ''' <summary>
    ''' The tooltip is created on the components container, so it is disposed with the form; without
    ''' a container, no tooltips are set. The 250 ms AutomaticDelay also sets the ToolTip's related
    ''' initial, reshow and pop delays.
    ''' </summary>
    Private Sub frmFwFR_MessageOfTheDayBrowser_LoadToolTips()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* If feasible, use image captions to prompt for actions for the primary mouse cursor.
        '*
        '* ByVal Params: None
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        If components Is Nothing = False Then
            'Declares ToolTip 
            ttpFwFR_MessageOfTheDayBrowser = New System.Windows.Forms.ToolTip(components)
            'Sets delay for the ToolTip.
            ttpFwFR_MessageOfTheDayBrowser.AutomaticDelay = 250
            'Force the ToolTip text to be displayed whether or not the form is active.
            ttpFwFR_MessageOfTheDayBrowser.ShowAlways = True

            SetToolTips()

        End If

    End Sub

    ''' <summary>
    ''' Lays out the form for the selection and the mode. It decides which title label gets the name
    ''' and file date, where the message box sits, which editors show, and whether Add, Cancel and
    ''' chkTest appear. It can change blnUpdateMode and blnBrowseOnly, so code after it reads the
    ''' settled values.
    ''' </summary>
    Private Sub frmFwFR_MessageOfTheDayBrowser_LoadControls()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Set browse menu options to run or operate the application as follows:
        '*   blnStandAloneMode = true
        '*   blnUpdateMode = false
        '*   blnBrowseOnly = false (or leave 0 (false) in order to add/modify segments...
        '*
        '*  hide certain memo fields from showing inside their respective text boxes
        '*
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        cmdAdd.Visible = False
        chkTest.Visible = False
        ' The message box's designed position is remembered before any branch moves it.
        i16MessageTextTop = rtxMessage.Top
        i16MessageTextBottom = rtxMessage.Top + rtxMessage.Height

        ' For my-messages, stand-alone mode forces editing. Browse-only instead hides the
        ' reference box and extends the message area upward by the reference box's height.
        If eMOTD = enuMessageOfTheDaySelection.motdMyMessages Then
            If blnStandAloneMode Then
                blnUpdateMode = True
                blnBrowseOnly = False
            End If
            If blnBrowseOnly Then
                i16MessageTextTop = txtReference.Top
                i16MessageTextBottom = rtxMessage.Top + rtxMessage.Height + txtReference.Height
                txtReference.Visible = False
            End If
        End If

        ' The selection number indexes the shared title arrays. The second label stays hidden
        ' unless a scripture or software-tip selection fills it.
        lblMOTDSelection.Text = Fw_strMessageOfTheDayTitles(CInt(eMOTD))
        lblSOTDOrFwSWSelection.Text = ""
        lblSOTDOrFwSWSelection.Visible = False
        Dim strFileDate As String = ""
        '********************************************************************
        '*  Get Screen Title as "Scripture of the Day"
        '********************************************************************
        If eMOTD = enuMessageOfTheDaySelection.motdSoftwareTip Then
            ' title as "PelbeNo Software Package" and associated file date retrieved from here when necessary.
            lblSOTDOrFwSWSelection.Text = Fw_strPelbeNoSoftwarePackageTitles(eFWSW)
            ' For software tips and scripture, the release date goes on the second label, in
            ' brackets.
            strFileDate = " (" & Fw_strPelbeNoSoftwarePackageReleaseDate(eFWSW) & ")"
            lblSOTDOrFwSWSelection.Visible = True
        End If

        If eMOTD = enuMessageOfTheDaySelection.motdScripture Then
            ' file date retrieved from here when necessary.
            lblSOTDOrFwSWSelection.Text = Fw_strScriptureOfTheDayTitles(eSOTD)
            strFileDate = " (" & Fw_strScriptureOfTheDayReleaseDate(eSOTD) & ")"
            lblSOTDOrFwSWSelection.Visible = True
        End If

        ' When the second label is unused, the main label takes its width, and the file name
        ' (update mode) and release date follow the main label. For example, title T with base
        ' name X and date D reads "T (X) (D)". My-messages shows no release date.
        If Not lblSOTDOrFwSWSelection.Visible Then
            '********************************************************************
            '*  Get Bar Title to go from lblMOTDSelection.width to lblSOTD.width
            '********************************************************************
            lblMOTDSelection.Width = lblMOTDSelection.Width + lblSOTDOrFwSWSelection.Width

            If blnUpdateMode Then
                lblMOTDSelection.Text = lblMOTDSelection.Text & " (" & strBaseName & ")"
            End If
            If eMOTD = enuMessageOfTheDaySelection.motdMyMessages Then
                strFileDate = ""
            Else
                strFileDate = " (" & Fw_strMessageOfTheDayReleaseDate(eMOTD) & ")"
            End If
        Else
            ' When the second label is in use, it carries the file name in update mode, and the
            ' date is added below.
            If blnUpdateMode Then
                lblSOTDOrFwSWSelection.Text = lblSOTDOrFwSWSelection.Text & " (" & strBaseName & ")"
            End If

        End If
        '********************************************************************
        '*  Get Bar Title with following file date if necessary
        '********************************************************************
        If lblSOTDOrFwSWSelection.Visible Then
            lblSOTDOrFwSWSelection.Text = lblSOTDOrFwSWSelection.Text & strFileDate
        Else
            lblMOTDSelection.Text = lblMOTDSelection.Text & strFileDate
        End If
        ' The window caption is set separately from the labels, by LoadFormTitle.
        LoadFormTitle()

        '********************************************************************
        '*  Populate label and text controls for later use on the MOTD form.
        '********************************************************************
        lblField(enuMOTDFields.fieldRecordType) = lblDummy1                     '1
        lblField(enuMOTDFields.fieldStatus) = lblDummy1                         '2 status
        lblField(enuMOTDFields.fieldMOTDenum) = lblDummy1                       '3
        lblField(enuMOTDFields.fieldSOTDenum) = lblDummy1                       '4
        lblField(enuMOTDFields.fieldDay) = lblDummy1                            '5 last beginning day of the year
        lblField(enuMOTDFields.fieldMainBookName) = lblMainBookName             '6
        lblField(enuMOTDFields.fieldSubBookName) = lblSubBookName               '7
        lblField(enuMOTDFields.fieldMainBookAuthorLastName) = lblMainBookAuthorLastName '8
        lblField(enuMOTDFields.fieldMainBookAuthorFirstName) = lblMainBookAuthorFirstName   '9
        lblField(enuMOTDFields.fieldMainBookAuthorMiddleName) = lblMainBookAuthorMiddleName  '10
        lblField(enuMOTDFields.fieldMainBookRefPageNumber) = lblRefPageNumber        '11
        lblField(enuMOTDFields.fieldSubBookRefStartingChapNumber) = lblStartingChapterNumber  '12
        lblField(enuMOTDFields.fieldSubBookRefEndingChapNumber) = lblEndingChapterNumber '13
        lblField(enuMOTDFields.fieldSubBookRefStartingVerseNumber) = lblStartingVerserNumber '14
        lblField(enuMOTDFields.fieldSubBookRefEndingVerseNumber) = lblEndingVerserNumber '15
        lblField(enuMOTDFields.fieldMessageText) = lblDummy1                    '16
        lblField(enuMOTDFields.fieldDateMonth) = lblDateMointh                  '17
        lblField(enuMOTDFields.fieldDateDay) = lblDateDay                       '18
        lblField(enuMOTDFields.fieldDateYear1) = lblDateYear1                   '19
        lblField(enuMOTDFields.fieldDateYear2) = lblDateYear2                   '20
        lblField(enuMOTDFields.fieldDateBCAD) = lblDateBCAD                     '21
        lblField(enuMOTDFields.fieldVoiceOf) = lblVoiceOf                       '22
        lblField(enuMOTDFields.fieldSpeakingTo) = lblSpeakingTo                 '23
        lblField(enuMOTDFields.fieldSpeakingFor) = lblSpeakingFor               '24
        lblField(enuMOTDFields.fieldCommentary) = lblDummy1                     '25
        lblField(enuMOTDFields.fieldPlace) = lblPlace                           '26
        lblField(enuMOTDFields.fieldUnused) = lblDummy1                         '27

        ' The message text and commentary slots map to txtDummy1 because those fields are edited
        ' in rtxMessage and rtxCommentary. The copy methods handle those two boxes directly.
        txtField(enuMOTDFields.fieldRecordType) = txtDummy1                     '1
        txtField(enuMOTDFields.fieldStatus) = txtStatus                         '2
        txtField(enuMOTDFields.fieldMOTDenum) = txtDummy1                       '3
        txtField(enuMOTDFields.fieldSOTDenum) = txtDummy1                       '4
        txtField(enuMOTDFields.fieldDay) = txtDay                               '5
        txtField(enuMOTDFields.fieldMainBookName) = txtMainBookName             '6
        txtField(enuMOTDFields.fieldSubBookName) = txtSubBookName               '7
        txtField(enuMOTDFields.fieldMainBookAuthorLastName) = txtMainBookAuthorLastName '8
        txtField(enuMOTDFields.fieldMainBookAuthorFirstName) = txtMainBookAuthorFirstName '9
        txtField(enuMOTDFields.fieldMainBookAuthorMiddleName) = txtMainBookAuthorMiddleName '10
        txtField(enuMOTDFields.fieldMainBookRefPageNumber) = txtRefPageNumber   '11
        txtField(enuMOTDFields.fieldSubBookRefStartingChapNumber) = txtStartingChapterNumber '12
        txtField(enuMOTDFields.fieldSubBookRefEndingChapNumber) = txtEndingChapterNumber '13
        txtField(enuMOTDFields.fieldSubBookRefStartingVerseNumber) = txtStartingVerserNumber '14
        txtField(enuMOTDFields.fieldSubBookRefEndingVerseNumber) = txtEndingVerserNumber '15
        txtField(enuMOTDFields.fieldMessageText) = txtDummy1     '16
        txtField(enuMOTDFields.fieldDateMonth) = txtDateMonth                   '17
        txtField(enuMOTDFields.fieldDateDay) = txtDateDay                       '18
        txtField(enuMOTDFields.fieldDateYear1) = txtDateYear1                   '19
        txtField(enuMOTDFields.fieldDateYear2) = txtDateYear2                   '20
        txtField(enuMOTDFields.fieldDateBCAD) = txtDateBCAD                     '21
        txtField(enuMOTDFields.fieldVoiceOf) = txtVoiceOf                       '22
        txtField(enuMOTDFields.fieldSpeakingTo) = txtSpeakingTo                 '23
        txtField(enuMOTDFields.fieldSpeakingFor) = txtSpeakingFor               '24
        txtField(enuMOTDFields.fieldCommentary) = txtDummy1     '25
        txtField(enuMOTDFields.fieldPlace) = txtPlace           '26
        txtField(enuMOTDFields.fieldUnused) = txtDummy1         '27

        ' In browse mode, and for my-messages in any mode, the reference editors are hidden and
        ' the message box is pulled up to the first field label. txtDay becomes read-only so it
        ' can't be typed into; double-clicking it still opens the slide prompt.
        If Not blnUpdateMode Or eMOTD = enuMessageOfTheDaySelection.motdMyMessages Then
            rtxMessage.Top = lblField(enuMOTDFields.fieldMainBookName).Top
            If eMOTD = enuMessageOfTheDaySelection.motdMyMessages Then
                If blnBrowseOnly Then
                    rtxMessage.Top = txtReference.Top
                End If
            End If
            ' The bottom stays where it was remembered, so moving the top up makes the box taller
            ' by the same amount.
            rtxMessage.Height = i16MessageTextBottom - rtxMessage.Top
            '*  disable date day control which could crash the system if I post a large number
            txtField(enuMOTDFields.fieldDay).ReadOnly = True
            SetUpdateControlsVisibility(False)
        End If
        ' Editing layout for the other selections: the message box sits between the place field
        ' and the commentary box, and that position becomes the layout chkTest restores.
        If blnUpdateMode And blnBrowseOnly = False Then
            If eMOTD = enuMessageOfTheDaySelection.motdMyMessages = False Then
                rtxMessage.Top = txtPlace.Top + txtPlace.Height
                rtxMessage.Height = rtxCommentary.Top - rtxMessage.Top
                i16MessageTextTop = rtxMessage.Top
                i16MessageTextBottom = rtxMessage.Top + rtxMessage.Height
                SetUpdateControlsVisibility(True)
            End If
            rtxMessage.ReadOnly = False
            rtxCommentary.ReadOnly = False
        End If
        '********************************************************************
        '* Work Lastly with Add Button Visibility
        '********************************************************************
        If blnUpdateMode Or eMOTD = enuMessageOfTheDaySelection.motdMyMessages Then
            If blnBrowseOnly = False Then
                cmdAdd.Visible = True
                If lngHiMOTDRcNo < 2 Then
                    txtReference.Text = "Empty Message File" & vbCrLf & "Click [Add]"
                End If
            End If
        End If
        '********************************************************************
        'If Browser Option Mode Equals My Message Of The Day, force Update Mode
        '********************************************************************
        If eMOTD = enuMessageOfTheDaySelection.motdMyMessages Then
            If blnBrowseOnly = False Then
                blnUpdateMode = True
                If lngHiMOTDRcNo > 1 Then
                    rtxMessage.ReadOnly = False
                    rtxCommentary.ReadOnly = False
                End If
            End If
        End If
        ' Cancel appears in every update-mode layout. chkTest stays hidden while the empty-file
        ' prompt shows, because there is no message to expand yet.
        If blnUpdateMode Then
            cmdCancel.Visible = True
            If txtReference.Text <> "Empty Message File" & vbCrLf & "Click [Add]" Then
                chkTest.Visible = True

            End If
        End If

        ' In browse-only mode, an empty my-messages file shows an invitation in place of a
        ' message.
        If eMOTD = enuMessageOfTheDaySelection.motdMyMessages Then
            If (blnBrowseOnly) Then
                If lngHiMOTDRcNo < 2 Then
                    rtxMessage.Text = "Your 'My Message of the Day' file is currently empty. Did you know that you can enter your own 'Message of the Day'?  " &
                                   "Enter your own thoughts or sayings or favorite quotations (whatever you want)."
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Reads record lngLastRcNo and shows it. Record 1 is the header and is never shown, so values
    ''' of 1 or less leave the screen as it is. LoadOrigValues must snapshot the file values before
    ''' anything changes them; DisplayTitleSection runs last because it builds the reference from
    ''' the filled editors. Returns False when nothing was read.
    ''' </summary>
    Private Function frmFwFR_MessageOfTheDayBrowser_LoadData() As Boolean
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* ByVal Params: None
        '*
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim blnFileRead As Boolean = False

        If lngLastRcNo > 1 Then
            If oMOTDFileIO.ReadMOTDRecord(lngLastRcNo) Then
                blnFileRead = True

                LoadOrigValues()
                CopyValuesToControls()
                DisplayTitleSection()
            End If
        End If

        Return blnFileRead
    End Function

    ''' <summary>
    ''' Navigation needs lngHiMOTDRcNo of 3 or more, which means the header plus at least two
    ''' messages; with one message there is nowhere to move. txtDay, which opens the slide prompt,
    ''' follows the same threshold.
    ''' </summary>
    Private Sub frmFwFR_MessageOfTheDayBrowser_EnableControls()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* disable certain memo fields from showing inside their respective text boxes
        '*
        '* ByVal Params: None
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If lngHiMOTDRcNo < 3 Then
            cmdFirst.Visible = False
            cmdLast.Visible = False
            cmdPrev.Visible = False
            cmdNext.Visible = False
        Else
            cmdFirst.Visible = True
            cmdLast.Visible = True
            cmdPrev.Visible = True
            cmdNext.Visible = True
        End If
        If lngHiMOTDRcNo > 2 Then
            txtDay.Visible = True
        Else
            txtDay.Visible = False
        End If
        ' cmdAbout is only ever switched on here; nothing in the form hides it again.
        If blnAbout Then
            cmdAbout.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Does nothing outside update mode, so browsing never writes. With blnCopy, the saved values
    ''' also fill the copy buffer, but only when a message is on screen, because UpdateLastRecord
    ''' needs lngLastRcNo &gt; 1.
    ''' </summary>
    Private Sub SaveLastRecord(Optional ByVal blnCopy As Boolean = False)
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Add or Update a Record depending on what mode.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If blnUpdateMode Then
            ' cmdSave is hidden only here, after a write attempt, whether or not the write
            ' succeeded.
            UpdateLastRecord(blnCopy)
            cmdSave.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Appends one message record after the highest record and makes it the shown record. Its day
    ''' is the old highest record number, keeping the rule that record n has day n-1. For example,
    ''' with lngHiMOTDRcNo = 5, the record goes to 6 with day 5 and, unless copying, text Msg5.
    ''' Returns whether the write succeeded; on failure, the counts and screen stay unchanged.
    ''' </summary>
    Private Function AddRecord(Optional ByVal blnCopy As Boolean = False) As Boolean
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Resets or Initializes string variables to "" prior to creating new record.
        '* Then it writes a record to Microsoft "Message Of The Day" file and then
        '*   Re-Set Last Record Number Read With Highest Record Number Present In File
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


        Dim blnFileWritten As Boolean = False
        '********************************************************************
        ' Reset or Initialize String Variables to "" like Bas Read Procedure
        '********************************************************************
        oMOTDFileIO.Initialization()
        ' When copying, the buffer supplies every field first; type, write mode, selection numbers
        ' and day are then overwritten below.
        If blnCopy Then
            RestoreCopyValues()
        End If
        oMOTDFileIO.strRecordType = "M"
        oMOTDFileIO.eWriteMode = enuWriteMode.wmAdding
        ' The record always carries the current selection's numbers, even when copied from a
        ' record that held others.
        oMOTDFileIO.strMOTDenum = CShort(eMOTD).ToString
        oMOTDFileIO.strSOTDenum = CShort(eSOTD).ToString
        '********************************************************************
        '*  Default 'Day' of the Year as the next number in the series to 'Pad'.
        '********************************************************************
        oMOTDFileIO.strDay = lngHiMOTDRcNo.ToString
        If Not blnCopy Then
            oMOTDFileIO.strMessageText = ("Msg" & oMOTDFileIO.strDay)
        End If

        '********************************************************************
        '*  Default 'Day' of the Year as the next number in the series to 'Pad'.
        '*  Write default record to the end of the Microsoft "Message Of The Day" file.
        '********************************************************************
        If oMOTDFileIO.WriteMOTDRecord(lngHiMOTDRcNo + 1) Then
            blnFileWritten = True

            ' The count is taken back from the file object rather than incremented here, so
            ' lngLastRcNo points at the record the file reports as last.
            RefreshHiMOTDRcNo()
            lngLastRcNo = lngHiMOTDRcNo
            frmFwFR_MessageOfTheDayBrowser_LoadData()
            frmFwFR_MessageOfTheDayBrowser_EnableControls()

        End If
        AddRecord = blnFileWritten
    End Function

    ''' <summary>
    ''' Returns the separator only when the text built so far is non-empty, so a reference never
    ''' starts with punctuation; an empty strSep falls back to a comma and space. For example,
    ''' GimmeSeparator("", ":") gives "" and GimmeSeparator("A", ":") gives ":".
    ''' </summary>
    Private Function GimmeSeparator(ByVal strRef As String,
                               Optional ByVal strSep As String = "") As String
        Dim strGimmeSeparator As String
        strGimmeSeparator = ""
        If strSep = "" Then
            strSep = ", "
        End If
        If strRef.Length > 0 Then
            strGimmeSeparator = strSep
        End If
        GimmeSeparator = strGimmeSeparator
    End Function

    ''' <summary>
    ''' Only the caption is set here. Selections without a case keep the caption from the designer.
    ''' </summary>
    Private Sub LoadFormTitle()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Set Default Form Title "Family Message of the Day" plus a variation
        '* depending on what type of "Message of The Day" is being shown.
        '******************************************************************************
        '*   From PreTrialTest MOTD.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Select Case eMOTD
            Case enuMessageOfTheDaySelection.motdFamousQuotes
                Me.Text = "Quote of the Day"
            Case enuMessageOfTheDaySelection.motdModernDayProphetQuotes
                Me.Text = "Quote of the Day"
            Case enuMessageOfTheDaySelection.motdMyMessages
                Me.Text = "My Message of the Day"
            Case enuMessageOfTheDaySelection.motdScripture
                Me.Text = "Scripture of the Day"
            Case enuMessageOfTheDaySelection.motdSoftwareTip
                Me.Text = "Tip of the Day"
        End Select
    End Sub

    ''' <summary>
    ''' Builds the reference line from the editor texts, not from the file object, so unsaved edits
    ''' show up. Scripture uses a compact chapter:verse form, and other selections use labelled
    ''' pieces. Voice, audience, date and place are added for every selection. Empty fields are
    ''' skipped, and GimmeSeparator keeps separators from leading.
    ''' </summary>
    Private Function BuildReferenceString() As String
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Build  an easy to read reference string containing reference
        '*   information concerning the 'Message of the Day Record'
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Dim bDateYear2IsSet As Boolean
        Dim bDateDaIsSet As Boolean
        Dim i16DateYear1 As Short
        Dim i16DateYear2 As Short
        Dim i16DateMo As Short
        Dim i16DateDa As Short
        Dim bFirstPass As Boolean


        Dim strReferenceString As String = ""
        Dim strReferenceASValue As String

        bFirstPass = False
        bDateYear2IsSet = False
        bDateDaIsSet = False

        ' Example: main A, sub B, start chapter 3, start verse 16, end chapter 4 and end verse 2
        ' give "A, B 3:16-4:2". With only end verse 18 filled, the result is "A, B 3:16-18".
        If eMOTD = enuMessageOfTheDaySelection.motdScripture Then
            '********************************************************
            '* Set Pieces #1 and #2
            '********************************************************
            strReferenceASValue = txtField(enuMOTDFields.fieldMainBookName).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & strReferenceASValue
            End If

            strReferenceASValue = txtField(enuMOTDFields.fieldSubBookName).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
            End If

            '********************************************************
            '* Set Pieces #3 and #4
            '********************************************************
            strReferenceASValue = txtField(enuMOTDFields.fieldSubBookRefStartingChapNumber).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, " ") & strReferenceASValue
            End If

            strReferenceASValue = txtField(enuMOTDFields.fieldSubBookRefStartingVerseNumber).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ":") & strReferenceASValue
            End If

            '********************************************************
            '* Set Pieces #5 and #6
            '********************************************************
            If txtField(13).Text.Trim.Length > 0 Or txtField(15).Text.Trim.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, "-")

                strReferenceASValue = txtField(13).Text.Trim
                If strReferenceASValue.Length > 0 Then
                    ' GimmeSeparator runs on the string before this assignment, which is already
                    ' non-empty after the dash, so the colon always follows the ending chapter.
                    strReferenceString = strReferenceString & strReferenceASValue & GimmeSeparator(strReferenceString, ":")
                End If

                strReferenceASValue = txtField(15).Text.Trim
                If strReferenceASValue.Length > 0 Then
                    strReferenceString = strReferenceString & strReferenceASValue
                End If
            End If
            bFirstPass = True
        Else
            '********************************************************
            '* Set Pieces #1 and #2
            '********************************************************
            strReferenceASValue = txtField(enuMOTDFields.fieldMainBookName).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
            End If

            strReferenceASValue = txtField(enuMOTDFields.fieldSubBookName).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
            End If
            '********************************************************
            '* Set Pieces #3 and #4
            '********************************************************
            If txtField(8).Text.Trim.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ")

                strReferenceASValue = txtField(9).Text.Trim
                If strReferenceASValue.Length > 0 Then
                    strReferenceString = strReferenceString & strReferenceASValue
                End If

                strReferenceASValue = txtField(10).Text.Trim
                If strReferenceASValue.Length > 0 Then
                    strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, " ") & strReferenceASValue
                End If

                strReferenceASValue = txtField(8).Text.Trim
                If strReferenceASValue.Length > 0 Then
                    strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, " ") & strReferenceASValue
                End If

            End If

            '********************************************************
            '* Piece #5
            '********************************************************
            strReferenceASValue = txtField(11).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & "Page " & strReferenceASValue
            End If

            '********************************************************
            '* Piece #6
            '********************************************************
            strReferenceASValue = txtField(enuMOTDFields.fieldSubBookRefStartingChapNumber).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & "Chapter " & strReferenceASValue
            End If

            '********************************************************
            '* Set Pieces #7 and #8
            '********************************************************
            strReferenceASValue = txtField(enuMOTDFields.fieldSubBookRefStartingVerseNumber).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & "Vs " & strReferenceASValue
            End If

            ' The ending part uses a fixed " - " and " Vs " with no GimmeSeparator. For example,
            ' start verse 5, end chapter 4 and end verse 2 add ", Vs 5 - 4 Vs 2".
            If txtField(13).Text.Trim.Length > 0 Or txtField(15).Text.Trim.Length > 0 Then
                strReferenceString = strReferenceString & " - "

                strReferenceASValue = txtField(13).Text.Trim
                If strReferenceASValue.Length > 0 Then
                    strReferenceString = strReferenceString & strReferenceASValue
                End If

                strReferenceASValue = txtField(15).Text.Trim
                If strReferenceASValue.Length > 0 Then
                    strReferenceString = strReferenceString & " Vs " & strReferenceASValue
                End If
            End If
        End If

        ' Voice, spoken-to and spoken-for are only added when the voice field is filled; the other
        ' two are ignored without it.
        If txtField(enuMOTDFields.fieldVoiceOf).Text.Trim.Length > 0 Then
            '********************************************************
            '* Set Pieces #9, #10 and #11
            '********************************************************
            strReferenceASValue = txtField(enuMOTDFields.fieldVoiceOf).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
            End If

            strReferenceASValue = txtField(enuMOTDFields.fieldSpeakingTo).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
            End If

            strReferenceASValue = txtField(enuMOTDFields.fieldSpeakingFor).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
            End If

        End If

        ' A full date needs the year, month and day all numeric and above zero. For example, month
        ' 3 and day 5 give "March 5, " followed by the year. Each value goes through CShort, so it
        ' has to fit the Short range. A month above 12 passes the check and AlphaMonthFromMo turns
        ' it into "???".
        If txtField(enuMOTDFields.fieldDateYear1).Text.Trim.Length > 0 Then
            If IsNumeric(txtField(enuMOTDFields.fieldDateYear1).Text.Trim) Then
                i16DateYear1 = CShort(txtField(enuMOTDFields.fieldDateYear1).Text.Trim)
                If i16DateYear1 > 0 Then
                    If txtField(enuMOTDFields.fieldDateMonth).Text.Trim.Length > 0 Then
                        If IsNumeric(txtField(enuMOTDFields.fieldDateMonth).Text.Trim) Then
                            i16DateMo = CShort(txtField(enuMOTDFields.fieldDateMonth).Text.Trim)
                            If i16DateMo > 0 Then
                                If txtField(enuMOTDFields.fieldDateDay).Text.Trim.Length > 0 Then
                                    If IsNumeric(txtField(enuMOTDFields.fieldDateDay).Text.Trim) Then
                                        i16DateDa = CShort(txtField(enuMOTDFields.fieldDateDay).Text.Trim)
                                        If i16DateDa > 0 Then
                                            bDateDaIsSet = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' When the date is not full, this falls through to the year-only form, even if a valid
            ' month was given.
            If bDateDaIsSet Then
                '********************************************************
                '* Set Pieces #12, Mo Da No Year, not Displayed Date
                '*   Ex, March 13, 1940
                '********************************************************
                strReferenceASValue = AlphaMonthFromMo(i16DateMo) & " " & i16DateDa.ToString & ", " & i16DateYear1.ToString
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
                '********************************************************
                '* Set Pieces #12, Yr1 Yr2 AD/BC No Month No Date, not Displayed Date
                '*   Ex, 1940 - 41
                '*   Ex, 1940 - 41 AD
                '*   Ex, 1940 - 41 BC
                '********************************************************
            Else

                ' A positive second year turns the year into a range joined by "-". Slot 21 then
                ' adds BC or AD after a space; any other text there adds nothing.
                If txtField(enuMOTDFields.fieldDateYear2).Text.Trim.Length > 0 Then
                    If IsNumeric(txtField(enuMOTDFields.fieldDateYear2).Text.Trim) Then
                        i16DateYear2 = CShort(txtField(enuMOTDFields.fieldDateYear2).Text.Trim)
                        If i16DateYear2 > 0 Then
                            If i16DateYear1 > 0 Then bDateYear2IsSet = True
                        End If
                    End If
                End If

                If bDateYear2IsSet Then
                    strReferenceASValue = i16DateYear1.ToString & "-" & i16DateYear2.ToString
                    strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
                    If txtField(21).Text.Trim = "BC" Then
                        strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, " ") & "BC"
                    End If
                    If txtField(21).Text.Trim = "AD" Then
                        strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, " ") & "AD"
                    End If
                Else
                    ' With no valid second year, the first year stands alone, with the same era
                    ' suffix rule.
                    If i16DateYear1 > 0 Then
                        strReferenceASValue = i16DateYear1.ToString
                        strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
                        If txtField(21).Text.Trim = "BC" Then
                            strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, " ") & "BC"
                        End If
                        If txtField(21).Text.Trim = "AD" Then
                            strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, " ") & "AD"
                        End If
                    End If
                End If
            End If
        End If

        ' Place always comes last.
        If txtField(enuMOTDFields.fieldPlace).Text.Trim.Length > 0 Then
            '********************************************************
            '* Set Pieces #13
            '********************************************************
            strReferenceASValue = txtField(enuMOTDFields.fieldPlace).Text.Trim
            If strReferenceASValue.Length > 0 Then
                strReferenceString = strReferenceString & GimmeSeparator(strReferenceString, ", ") & strReferenceASValue
            End If
        End If

        BuildReferenceString = strReferenceString

    End Function

    ''' <summary>
    ''' Puts the reference line into txtReference, replacing any prompt shown there. My-messages has
    ''' no reference: from the second message on (lngLastRcNo &gt; 2), the box shows the save prompt
    ''' that cmdSave_Click looks for; on the first message it is cleared. Selections without a case
    ''' leave it empty.
    ''' </summary>
    Private Sub DisplayTitleSection()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Displays the Reference Section of the MOTD Window
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim strTitleString As String = ""
        Dim strReferenceString As String = ""
        ' Select Case MOTD selection
        Select Case eMOTD


            Case enuMessageOfTheDaySelection.motdFamousQuotes
                strReferenceString = BuildReferenceString()
                ' Set Reference String
            Case enuMessageOfTheDaySelection.motdModernDayProphetQuotes
                strReferenceString = BuildReferenceString()

            Case enuMessageOfTheDaySelection.motdMyMessages
                If lngLastRcNo > 2 Then
                    strReferenceString = strReferenceString & "Type in Your Message" & vbCrLf & "Click [Save]"
                End If


            Case enuMessageOfTheDaySelection.motdSoftwareTip
                ' Build Reference String
                strReferenceString = BuildReferenceString()
            Case enuMessageOfTheDaySelection.motdScripture
                ' Build Reference String
                strReferenceString = BuildReferenceString()

        End Select
        ' The box is always overwritten, so an earlier empty-file prompt disappears once a record
        ' is displayed.
        txtReference.Text = strReferenceString

    End Sub

    ''' <summary>
    ''' Public month-name lookup. Months 1 to 12 map to the names below, a mix of short and full
    ''' forms; 0, negatives and anything above 12 give "???".
    ''' </summary>
    Public Function AlphaMonthFromMo(ByVal i16M As Short) As String
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Return text representation of month.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim strAlphaMonthFromMo As String
        strAlphaMonthFromMo = ""
        If i16M > 0 Then
            Select Case i16M

                Case 1
                    strAlphaMonthFromMo = "Jan"

                Case 2
                    strAlphaMonthFromMo = "Feb"

                Case 3
                    strAlphaMonthFromMo = "March"

                Case 4
                    strAlphaMonthFromMo = "April"

                Case 5
                    strAlphaMonthFromMo = "May"

                Case 6
                    strAlphaMonthFromMo = "June"

                Case 7
                    strAlphaMonthFromMo = "July"

                Case 8
                    strAlphaMonthFromMo = "Aug"

                Case 9
                    strAlphaMonthFromMo = "Sep"

                Case 10
                    strAlphaMonthFromMo = "Oct"

                Case 11
                    strAlphaMonthFromMo = "Nov"

                Case 12
                    strAlphaMonthFromMo = "Dec"

                Case Else
                    strAlphaMonthFromMo = "???"
            End Select
        Else
            strAlphaMonthFromMo = "???"
        End If

        AlphaMonthFromMo = strAlphaMonthFromMo

    End Function

    ''' <summary>
    ''' Shows or hides every label and editor slot at once. Slots that share lblDummy1 or txtDummy1
    ''' are set several times, so the dummies are forced hidden at the end whatever blnVisible was.
    ''' txtDay is not in the list; EnableControls decides its visibility.
    ''' </summary>
    Public Sub SetUpdateControlsVisibility(ByVal blnVisible As Boolean)
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Sets Update Mode Screen Objects Visibility On or Off
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        lblField(enuMOTDFields.fieldMainBookName).Visible = blnVisible
        lblField(enuMOTDFields.fieldSubBookName).Visible = blnVisible
        lblField(enuMOTDFields.fieldMainBookAuthorLastName).Visible = blnVisible
        lblField(enuMOTDFields.fieldMainBookAuthorFirstName).Visible = blnVisible
        lblField(enuMOTDFields.fieldMainBookAuthorMiddleName).Visible = blnVisible
        lblField(enuMOTDFields.fieldMainBookRefPageNumber).Visible = blnVisible
        lblField(enuMOTDFields.fieldSubBookRefStartingChapNumber).Visible = blnVisible
        lblField(enuMOTDFields.fieldSubBookRefEndingChapNumber).Visible = blnVisible
        lblField(enuMOTDFields.fieldSubBookRefStartingVerseNumber).Visible = blnVisible
        lblField(enuMOTDFields.fieldSubBookRefEndingVerseNumber).Visible = blnVisible
        lblField(enuMOTDFields.fieldMessageText).Visible = blnVisible
        lblField(enuMOTDFields.fieldDateMonth).Visible = blnVisible
        lblField(enuMOTDFields.fieldDateDay).Visible = blnVisible
        lblField(enuMOTDFields.fieldDateYear1).Visible = blnVisible
        lblField(enuMOTDFields.fieldDateYear2).Visible = blnVisible
        lblField(enuMOTDFields.fieldDateBCAD).Visible = blnVisible
        lblField(enuMOTDFields.fieldVoiceOf).Visible = blnVisible
        lblField(enuMOTDFields.fieldSpeakingTo).Visible = blnVisible
        lblField(enuMOTDFields.fieldSpeakingFor).Visible = blnVisible
        lblField(enuMOTDFields.fieldCommentary).Visible = blnVisible
        lblField(enuMOTDFields.fieldPlace).Visible = blnVisible
        lblField(enuMOTDFields.fieldUnused).Visible = blnVisible
        lblDummy1.Visible = False


        txtField(enuMOTDFields.fieldStatus).Visible = blnVisible
        txtField(enuMOTDFields.fieldMainBookName).Visible = blnVisible
        txtField(enuMOTDFields.fieldSubBookName).Visible = blnVisible
        txtField(enuMOTDFields.fieldMainBookAuthorLastName).Visible = blnVisible
        txtField(enuMOTDFields.fieldMainBookAuthorFirstName).Visible = blnVisible
        txtField(enuMOTDFields.fieldMainBookAuthorMiddleName).Visible = blnVisible
        txtField(enuMOTDFields.fieldMainBookRefPageNumber).Visible = blnVisible
        txtField(enuMOTDFields.fieldSubBookRefStartingChapNumber).Visible = blnVisible
        txtField(enuMOTDFields.fieldSubBookRefEndingChapNumber).Visible = blnVisible
        txtField(enuMOTDFields.fieldSubBookRefStartingVerseNumber).Visible = blnVisible
        txtField(enuMOTDFields.fieldSubBookRefEndingVerseNumber).Visible = blnVisible
        txtField(enuMOTDFields.fieldMessageText).Visible = blnVisible
        txtField(enuMOTDFields.fieldDateMonth).Visible = blnVisible
        txtField(enuMOTDFields.fieldDateDay).Visible = blnVisible
        txtField(enuMOTDFields.fieldDateYear1).Visible = blnVisible
        txtField(enuMOTDFields.fieldDateYear2).Visible = blnVisible
        txtField(enuMOTDFields.fieldDateBCAD).Visible = blnVisible
        txtField(enuMOTDFields.fieldVoiceOf).Visible = blnVisible
        txtField(enuMOTDFields.fieldSpeakingTo).Visible = blnVisible
        txtField(enuMOTDFields.fieldSpeakingFor).Visible = blnVisible
        txtField(enuMOTDFields.fieldCommentary).Visible = blnVisible
        txtField(enuMOTDFields.fieldPlace).Visible = blnVisible
        txtField(enuMOTDFields.fieldUnused).Visible = blnVisible
        txtDummy1.Visible = False

    End Sub

    ''' <summary>
    ''' Puts an empty string in slots 0 to 27, so the Trim calls in WasLastRecordChanged don't meet
    ''' Nothing when Cancel is pressed before any record was loaded.
    ''' </summary>
    Private Sub ClearOrigValues()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Clear string array
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim i16F As Int16

        For i16F = 0 To ci16MaxMOTDFields
            strOrigValues(i16F) = ""
        Next i16F
    End Sub

    ''' <summary>
    ''' Runs at startup and before every fill in CopyMOTDValues, so RestoreCopyValues never hands
    ''' Nothing to the file object.
    ''' </summary>
    Private Sub ClearCopyValues()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Clear string array
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim i16F As Int16

        For i16F = 0 To ci16MaxMOTDFields
            strCopyValues(i16F) = ""
        Next i16F
    End Sub

    ''' <summary>
    ''' Writes the snapshot back into the file object field by field. UpdateLastRecord calls it
    ''' first because the file object holds whatever was read last, which need not be the record on
    ''' screen. Fields without an editor, such as record type or unused, are saved from here.
    ''' </summary>
    Private Sub RestoreOrigValues()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Restore Update File Variables 10-23-05
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        oMOTDFileIO.strRecordType = strOrigValues(enuMOTDFields.fieldRecordType)
        oMOTDFileIO.strStatus = strOrigValues(enuMOTDFields.fieldStatus)
        oMOTDFileIO.strMOTDenum = strOrigValues(enuMOTDFields.fieldMOTDenum)
        oMOTDFileIO.strSOTDenum = strOrigValues(enuMOTDFields.fieldSOTDenum)
        oMOTDFileIO.strDay = strOrigValues(enuMOTDFields.fieldDay)
        oMOTDFileIO.strMainBookName = strOrigValues(enuMOTDFields.fieldMainBookName)
        oMOTDFileIO.strSubBookName = strOrigValues(enuMOTDFields.fieldSubBookName)
        oMOTDFileIO.strMainBookAuthorLastName = strOrigValues(enuMOTDFields.fieldMainBookAuthorLastName)
        oMOTDFileIO.strMainBookAuthorFirstName = strOrigValues(enuMOTDFields.fieldMainBookAuthorFirstName)
        oMOTDFileIO.strMainBookAuthorMiddleName = strOrigValues(enuMOTDFields.fieldMainBookAuthorMiddleName)
        oMOTDFileIO.strMainBookRefPageNumber = strOrigValues(enuMOTDFields.fieldMainBookRefPageNumber)
        oMOTDFileIO.strSubBookRefStartingChapNumber = strOrigValues(enuMOTDFields.fieldSubBookRefStartingChapNumber)
        oMOTDFileIO.strSubBookRefEndingChapNumber = strOrigValues(enuMOTDFields.fieldSubBookRefEndingChapNumber)
        oMOTDFileIO.strSubBookRefStartingVerseNumber = strOrigValues(enuMOTDFields.fieldSubBookRefStartingVerseNumber)
        oMOTDFileIO.strSubBookRefEndingVerseNumber = strOrigValues(enuMOTDFields.fieldSubBookRefEndingVerseNumber)
        oMOTDFileIO.strMessageText = strOrigValues(enuMOTDFields.fieldMessageText)
        oMOTDFileIO.strDateMonth = strOrigValues(enuMOTDFields.fieldDateMonth)
        oMOTDFileIO.strDateDay = strOrigValues(enuMOTDFields.fieldDateDay)
        oMOTDFileIO.strDateYear1 = strOrigValues(enuMOTDFields.fieldDateYear1)
        oMOTDFileIO.strDateYear2 = strOrigValues(enuMOTDFields.fieldDateYear2)
        oMOTDFileIO.strDateBCAD = strOrigValues(enuMOTDFields.fieldDateBCAD)
        oMOTDFileIO.strVoiceOf = strOrigValues(enuMOTDFields.fieldVoiceOf)
        oMOTDFileIO.strSpeakingTo = strOrigValues(enuMOTDFields.fieldSpeakingTo)
        oMOTDFileIO.strSpeakingFor = strOrigValues(enuMOTDFields.fieldSpeakingFor)
        oMOTDFileIO.strCommentary = strOrigValues(enuMOTDFields.fieldCommentary)
        oMOTDFileIO.strPlace = strOrigValues(enuMOTDFields.fieldPlace)
        oMOTDFileIO.strUnused = strOrigValues(enuMOTDFields.fieldUnused)
    End Sub

    ''' <summary>
    ''' Same mapping as RestoreOrigValues but from the copy buffer. AddRecord uses it to seed a
    ''' copied record, and the insert path uses it for the record written at the insert position.
    ''' </summary>
    Private Sub RestoreCopyValues()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Restore Update File Variables 10-23-05
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        oMOTDFileIO.strRecordType = strCopyValues(enuMOTDFields.fieldRecordType)
        oMOTDFileIO.strStatus = strCopyValues(enuMOTDFields.fieldStatus)
        oMOTDFileIO.strMOTDenum = strCopyValues(enuMOTDFields.fieldMOTDenum)
        oMOTDFileIO.strSOTDenum = strCopyValues(enuMOTDFields.fieldSOTDenum)
        oMOTDFileIO.strDay = strCopyValues(enuMOTDFields.fieldDay)
        oMOTDFileIO.strMainBookName = strCopyValues(enuMOTDFields.fieldMainBookName)
        oMOTDFileIO.strSubBookName = strCopyValues(enuMOTDFields.fieldSubBookName)
        oMOTDFileIO.strMainBookAuthorLastName = strCopyValues(enuMOTDFields.fieldMainBookAuthorLastName)
        oMOTDFileIO.strMainBookAuthorFirstName = strCopyValues(enuMOTDFields.fieldMainBookAuthorFirstName)
        oMOTDFileIO.strMainBookAuthorMiddleName = strCopyValues(enuMOTDFields.fieldMainBookAuthorMiddleName)
        oMOTDFileIO.strMainBookRefPageNumber = strCopyValues(enuMOTDFields.fieldMainBookRefPageNumber)
        oMOTDFileIO.strSubBookRefStartingChapNumber = strCopyValues(enuMOTDFields.fieldSubBookRefStartingChapNumber)
        oMOTDFileIO.strSubBookRefEndingChapNumber = strCopyValues(enuMOTDFields.fieldSubBookRefEndingChapNumber)
        oMOTDFileIO.strSubBookRefStartingVerseNumber = strCopyValues(enuMOTDFields.fieldSubBookRefStartingVerseNumber)
        oMOTDFileIO.strSubBookRefEndingVerseNumber = strCopyValues(enuMOTDFields.fieldSubBookRefEndingVerseNumber)
        oMOTDFileIO.strMessageText = strCopyValues(enuMOTDFields.fieldMessageText)
        oMOTDFileIO.strDateMonth = strCopyValues(enuMOTDFields.fieldDateMonth)
        oMOTDFileIO.strDateDay = strCopyValues(enuMOTDFields.fieldDateDay)
        oMOTDFileIO.strDateYear1 = strCopyValues(enuMOTDFields.fieldDateYear1)
        oMOTDFileIO.strDateYear2 = strCopyValues(enuMOTDFields.fieldDateYear2)
        oMOTDFileIO.strDateBCAD = strCopyValues(enuMOTDFields.fieldDateBCAD)
        oMOTDFileIO.strVoiceOf = strCopyValues(enuMOTDFields.fieldVoiceOf)
        oMOTDFileIO.strSpeakingTo = strCopyValues(enuMOTDFields.fieldSpeakingTo)
        oMOTDFileIO.strSpeakingFor = strCopyValues(enuMOTDFields.fieldSpeakingFor)
        oMOTDFileIO.strCommentary = strCopyValues(enuMOTDFields.fieldCommentary)
        oMOTDFileIO.strPlace = strCopyValues(enuMOTDFields.fieldPlace)
        oMOTDFileIO.strUnused = strCopyValues(enuMOTDFields.fieldUnused)
    End Sub

    ''' <summary>
    ''' Must run right after the record is read and before anything changes the file object. All
    ''' slots 1 to 27 are filled, so the snapshot fully replaces the previous record's.
    ''' </summary>
    Private Sub LoadOrigValues()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Save Original Input File Variables 10-23-05
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        strOrigValues(enuMOTDFields.fieldRecordType) = oMOTDFileIO.strRecordType
        strOrigValues(enuMOTDFields.fieldStatus) = oMOTDFileIO.strStatus
        strOrigValues(enuMOTDFields.fieldMOTDenum) = oMOTDFileIO.strMOTDenum
        strOrigValues(enuMOTDFields.fieldSOTDenum) = oMOTDFileIO.strSOTDenum
        strOrigValues(enuMOTDFields.fieldDay) = oMOTDFileIO.strDay
        strOrigValues(enuMOTDFields.fieldMainBookName) = oMOTDFileIO.strMainBookName
        strOrigValues(enuMOTDFields.fieldSubBookName) = oMOTDFileIO.strSubBookName
        strOrigValues(enuMOTDFields.fieldMainBookAuthorLastName) = oMOTDFileIO.strMainBookAuthorLastName
        strOrigValues(enuMOTDFields.fieldMainBookAuthorFirstName) = oMOTDFileIO.strMainBookAuthorFirstName
        strOrigValues(enuMOTDFields.fieldMainBookAuthorMiddleName) = oMOTDFileIO.strMainBookAuthorMiddleName
        strOrigValues(enuMOTDFields.fieldMainBookRefPageNumber) = oMOTDFileIO.strMainBookRefPageNumber
        strOrigValues(enuMOTDFields.fieldSubBookRefStartingChapNumber) = oMOTDFileIO.strSubBookRefStartingChapNumber
        strOrigValues(enuMOTDFields.fieldSubBookRefEndingChapNumber) = oMOTDFileIO.strSubBookRefEndingChapNumber
        strOrigValues(enuMOTDFields.fieldSubBookRefStartingVerseNumber) = oMOTDFileIO.strSubBookRefStartingVerseNumber
        strOrigValues(enuMOTDFields.fieldSubBookRefEndingVerseNumber) = oMOTDFileIO.strSubBookRefEndingVerseNumber
        strOrigValues(enuMOTDFields.fieldMessageText) = oMOTDFileIO.strMessageText
        strOrigValues(enuMOTDFields.fieldDateMonth) = oMOTDFileIO.strDateMonth
        strOrigValues(enuMOTDFields.fieldDateDay) = oMOTDFileIO.strDateDay
        strOrigValues(enuMOTDFields.fieldDateYear1) = oMOTDFileIO.strDateYear1
        strOrigValues(enuMOTDFields.fieldDateYear2) = oMOTDFileIO.strDateYear2
        strOrigValues(enuMOTDFields.fieldDateBCAD) = oMOTDFileIO.strDateBCAD
        strOrigValues(enuMOTDFields.fieldVoiceOf) = oMOTDFileIO.strVoiceOf
        strOrigValues(enuMOTDFields.fieldSpeakingTo) = oMOTDFileIO.strSpeakingTo
        strOrigValues(enuMOTDFields.fieldSpeakingFor) = oMOTDFileIO.strSpeakingFor
        strOrigValues(enuMOTDFields.fieldCommentary) = oMOTDFileIO.strCommentary
        strOrigValues(enuMOTDFields.fieldPlace) = oMOTDFileIO.strPlace
        strOrigValues(enuMOTDFields.fieldUnused) = oMOTDFileIO.strUnused
    End Sub

    ''' <summary>
    ''' Takes values from the file object, not the controls. After CopyControlsToValues(True), that
    ''' is the edited record just prepared for saving; in the insert path, it is the record just
    ''' read from the end of the file.
    ''' </summary>
    Private Sub CopyMOTDValues()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Save MOTD Values for Later Copies or Inserts 01-08-06
        '*  Read from Variables and then save to Back-up Variables
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        ClearCopyValues()
        strCopyValues(enuMOTDFields.fieldRecordType) = oMOTDFileIO.strRecordType
        strCopyValues(enuMOTDFields.fieldStatus) = oMOTDFileIO.strStatus
        strCopyValues(enuMOTDFields.fieldMOTDenum) = oMOTDFileIO.strMOTDenum
        strCopyValues(enuMOTDFields.fieldSOTDenum) = oMOTDFileIO.strSOTDenum
        strCopyValues(enuMOTDFields.fieldDay) = oMOTDFileIO.strDay
        strCopyValues(enuMOTDFields.fieldMainBookName) = oMOTDFileIO.strMainBookName
        strCopyValues(enuMOTDFields.fieldSubBookName) = oMOTDFileIO.strSubBookName
        strCopyValues(enuMOTDFields.fieldMainBookAuthorLastName) = oMOTDFileIO.strMainBookAuthorLastName
        strCopyValues(enuMOTDFields.fieldMainBookAuthorFirstName) = oMOTDFileIO.strMainBookAuthorFirstName
        strCopyValues(enuMOTDFields.fieldMainBookAuthorMiddleName) = oMOTDFileIO.strMainBookAuthorMiddleName
        strCopyValues(enuMOTDFields.fieldMainBookRefPageNumber) = oMOTDFileIO.strMainBookRefPageNumber
        strCopyValues(enuMOTDFields.fieldSubBookRefStartingChapNumber) = oMOTDFileIO.strSubBookRefStartingChapNumber
        strCopyValues(enuMOTDFields.fieldSubBookRefEndingChapNumber) = oMOTDFileIO.strSubBookRefEndingChapNumber
        strCopyValues(enuMOTDFields.fieldSubBookRefStartingVerseNumber) = oMOTDFileIO.strSubBookRefStartingVerseNumber
        strCopyValues(enuMOTDFields.fieldSubBookRefEndingVerseNumber) = oMOTDFileIO.strSubBookRefEndingVerseNumber
        strCopyValues(enuMOTDFields.fieldMessageText) = oMOTDFileIO.strMessageText
        strCopyValues(enuMOTDFields.fieldDateMonth) = oMOTDFileIO.strDateMonth
        strCopyValues(enuMOTDFields.fieldDateDay) = oMOTDFileIO.strDateDay
        strCopyValues(enuMOTDFields.fieldDateYear1) = oMOTDFileIO.strDateYear1
        strCopyValues(enuMOTDFields.fieldDateYear2) = oMOTDFileIO.strDateYear2
        strCopyValues(enuMOTDFields.fieldDateBCAD) = oMOTDFileIO.strDateBCAD
        strCopyValues(enuMOTDFields.fieldVoiceOf) = oMOTDFileIO.strVoiceOf
        strCopyValues(enuMOTDFields.fieldSpeakingTo) = oMOTDFileIO.strSpeakingTo
        strCopyValues(enuMOTDFields.fieldSpeakingFor) = oMOTDFileIO.strSpeakingFor
        strCopyValues(enuMOTDFields.fieldCommentary) = oMOTDFileIO.strCommentary
        strCopyValues(enuMOTDFields.fieldPlace) = oMOTDFileIO.strPlace
        strCopyValues(enuMOTDFields.fieldUnused) = oMOTDFileIO.strUnused
    End Sub

    ''' <summary>
    ''' The message and commentary go to the rich text boxes. Slots mapped to txtDummy1 all receive
    ''' values, and the last of those, strUnused, is what txtDummy1 ends up holding.
    ''' </summary>
    Private Sub CopyValuesToControls()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Copy MOTD Record Field Values to Control Texts
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        txtField(enuMOTDFields.fieldRecordType).Text = oMOTDFileIO.strRecordType
        txtField(enuMOTDFields.fieldStatus).Text = oMOTDFileIO.strStatus
        txtField(enuMOTDFields.fieldMOTDenum).Text = oMOTDFileIO.strMOTDenum
        txtField(enuMOTDFields.fieldSOTDenum).Text = oMOTDFileIO.strSOTDenum
        txtField(enuMOTDFields.fieldDay).Text = oMOTDFileIO.strDay
        txtField(enuMOTDFields.fieldMainBookName).Text = oMOTDFileIO.strMainBookName
        txtField(enuMOTDFields.fieldSubBookName).Text = oMOTDFileIO.strSubBookName
        txtField(enuMOTDFields.fieldMainBookAuthorLastName).Text = oMOTDFileIO.strMainBookAuthorLastName
        txtField(enuMOTDFields.fieldMainBookAuthorFirstName).Text = oMOTDFileIO.strMainBookAuthorFirstName
        txtField(enuMOTDFields.fieldMainBookAuthorMiddleName).Text = oMOTDFileIO.strMainBookAuthorMiddleName
        txtField(enuMOTDFields.fieldMainBookRefPageNumber).Text = oMOTDFileIO.strMainBookRefPageNumber
        txtField(enuMOTDFields.fieldSubBookRefStartingChapNumber).Text = oMOTDFileIO.strSubBookRefStartingChapNumber
        txtField(enuMOTDFields.fieldSubBookRefEndingChapNumber).Text = oMOTDFileIO.strSubBookRefEndingChapNumber
        txtField(enuMOTDFields.fieldSubBookRefStartingVerseNumber).Text = oMOTDFileIO.strSubBookRefStartingVerseNumber

        txtField(enuMOTDFields.fieldSubBookRefEndingVerseNumber).Text = oMOTDFileIO.strSubBookRefEndingVerseNumber
        txtField(enuMOTDFields.fieldDateMonth).Text = oMOTDFileIO.strDateMonth
        txtField(enuMOTDFields.fieldDateDay).Text = oMOTDFileIO.strDateDay
        txtField(enuMOTDFields.fieldDateYear1).Text = oMOTDFileIO.strDateYear1
        txtField(enuMOTDFields.fieldDateYear2).Text = oMOTDFileIO.strDateYear2
        txtField(enuMOTDFields.fieldDateBCAD).Text = oMOTDFileIO.strDateBCAD
        txtField(enuMOTDFields.fieldVoiceOf).Text = oMOTDFileIO.strVoiceOf
        txtField(enuMOTDFields.fieldSpeakingTo).Text = oMOTDFileIO.strSpeakingTo
        txtField(enuMOTDFields.fieldSpeakingFor).Text = oMOTDFileIO.strSpeakingFor
        txtField(enuMOTDFields.fieldPlace).Text = oMOTDFileIO.strPlace
        txtField(enuMOTDFields.fieldUnused).Text = oMOTDFileIO.strUnused

        rtxMessage.Text = oMOTDFileIO.strMessageText
        rtxCommentary.Text = oMOTDFileIO.strCommentary

    End Sub

    ''' <summary>
    ''' Copies only the fields a user can edit. Record type, selection numbers, day and unused keep
    ''' whatever the file object already holds, which is why UpdateLastRecord restores the snapshot
    ''' first. With blnCopy, the result also goes into the copy buffer.
    ''' </summary>
    Private Sub CopyControlsToValues(Optional ByVal blnCopy As Boolean = False)
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Copy MOTD Control Text Values to Main Variables
        '*  Adding following options Status, Sub Book Name, Main Author First and Last Name, Day
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        oMOTDFileIO.strStatus = txtField(enuMOTDFields.fieldStatus).Text
        oMOTDFileIO.strMainBookName = txtField(enuMOTDFields.fieldMainBookName).Text
        oMOTDFileIO.strSubBookName = txtField(enuMOTDFields.fieldSubBookName).Text
        oMOTDFileIO.strMainBookAuthorLastName = txtField(enuMOTDFields.fieldMainBookAuthorLastName).Text
        oMOTDFileIO.strMainBookAuthorFirstName = txtField(enuMOTDFields.fieldMainBookAuthorFirstName).Text
        oMOTDFileIO.strMainBookAuthorMiddleName = txtField(enuMOTDFields.fieldMainBookAuthorMiddleName).Text
        oMOTDFileIO.strMainBookRefPageNumber = txtField(enuMOTDFields.fieldMainBookRefPageNumber).Text
        oMOTDFileIO.strSubBookRefStartingChapNumber = txtField(enuMOTDFields.fieldSubBookRefStartingChapNumber).Text

        oMOTDFileIO.strSubBookRefEndingChapNumber = txtField(enuMOTDFields.fieldSubBookRefEndingChapNumber).Text
        oMOTDFileIO.strSubBookRefStartingVerseNumber = txtField(enuMOTDFields.fieldSubBookRefStartingVerseNumber).Text
        oMOTDFileIO.strSubBookRefEndingVerseNumber = txtField(enuMOTDFields.fieldSubBookRefEndingVerseNumber).Text
        oMOTDFileIO.strDateMonth = txtField(enuMOTDFields.fieldDateMonth).Text
        oMOTDFileIO.strDateDay = txtField(enuMOTDFields.fieldDateDay).Text
        oMOTDFileIO.strDateYear1 = txtField(enuMOTDFields.fieldDateYear1).Text
        oMOTDFileIO.strDateYear2 = txtField(enuMOTDFields.fieldDateYear2).Text
        oMOTDFileIO.strDateBCAD = txtField(enuMOTDFields.fieldDateBCAD).Text
        oMOTDFileIO.strVoiceOf = txtField(enuMOTDFields.fieldVoiceOf).Text
        oMOTDFileIO.strSpeakingTo = txtField(enuMOTDFields.fieldSpeakingTo).Text

        oMOTDFileIO.strSpeakingFor = txtField(enuMOTDFields.fieldSpeakingFor).Text
        oMOTDFileIO.strPlace = txtField(enuMOTDFields.fieldPlace).Text

        oMOTDFileIO.strMessageText = rtxMessage.Text
        oMOTDFileIO.strCommentary = rtxCommentary.Text

        If blnCopy Then
            CopyMOTDValues()
        End If

    End Sub

    ''' <summary>
    ''' Compares trimmed texts, so spaces added or removed at the ends don't count as a change; for
    ''' example, place "x " against a stored "x" is equal. Slots 6 to 15 and 17 to 24 are always
    ''' checked. Status, day and the hidden slots are never compared.
    ''' </summary>
    Private Function WasLastRecordChanged() As Boolean
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Compare field contents of last record with possibly updated user-
        '*  modified contents and return boolean true if any differences are
        '*  detected for the most frequently changed fields.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim iField As Short
        Dim bDifferenceFound As Boolean = False

        '********************************************************************
        '*  Compare specific individual attribute text box field contents of
        '*   old data with possibly updated data
        '********************************************************************
        For iField = enuMOTDFields.fieldMainBookName To enuMOTDFields.fieldSubBookRefEndingVerseNumber
            If Not (strOrigValues(iField).Trim = txtField(iField).Text.Trim) Then
                bDifferenceFound = True
            End If
        Next

        For iField = enuMOTDFields.fieldDateMonth To enuMOTDFields.fieldSpeakingFor
            If Not (strOrigValues(iField).Trim = txtField(iField).Text.Trim) Then
                bDifferenceFound = True
            End If
        Next

        ' Message, commentary and place are only compared when the field loops found nothing; the
        ' answer would be True either way.
        If Not (bDifferenceFound) Then
            If Not (strOrigValues(enuMOTDFields.fieldMessageText).Trim = rtxMessage.Text.Trim) Then
                bDifferenceFound = True
            End If
            If Not (strOrigValues(enuMOTDFields.fieldCommentary).Trim = rtxCommentary.Text.Trim) Then
                bDifferenceFound = True
            End If
            If Not (strOrigValues(enuMOTDFields.fieldPlace).Trim = txtPlace.Text.Trim) Then
                bDifferenceFound = True
            End If
        End If


        Return bDifferenceFound
    End Function

    ''' <summary>
    ''' Rewrites record lngLastRcNo in place and returns whether the write succeeded. Nothing is
    ''' written when lngLastRcNo is 1 or less, so the header is never overwritten from the screen.
    ''' </summary>
    Private Function UpdateLastRecord(Optional ByVal blnCopy As Boolean = False) As Boolean
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Update last record
        '*  Update Microsoft Message Of The Day Original Data File
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim blnFileWritten As Boolean = False

        If lngLastRcNo > 1 Then
            '********************************************************************
            '*  Restore the original file variables first.
            '********************************************************************
            RestoreOrigValues()
            '********************************************************************
            '*  Copy any changed screen item contents to variables.  Optionally copy
            '*  to back-up variables for 'copying' or 'inserting'.
            '********************************************************************
            CopyControlsToValues(blnCopy)

            '********************************************************************
            '*  Assume Updating Until Checked Otherwise
            '********************************************************************
            oMOTDFileIO.strRecordType = "M"
            oMOTDFileIO.eWriteMode = enuWriteMode.wmUpdating
            '********************************************************************
            '*  Toggle if checked 11-30-05
            '********************************************************************
            If chkDeleteInsteadOfAdd.Checked Then
                If oMOTDFileIO.strStatus <> "D" Then
                    oMOTDFileIO.eWriteMode = enuWriteMode.wmDeleting
                    txtField(enuMOTDFields.fieldStatus).Text = "D"
                Else
                    txtField(enuMOTDFields.fieldStatus).Text = "A"
                End If
                chkDeleteInsteadOfAdd.Checked = False
            End If

            ' The selection numbers are overwritten with the current selection's values on every
            ' save.
            oMOTDFileIO.strMOTDenum = CShort(eMOTD).ToString
            oMOTDFileIO.strSOTDenum = CShort(eSOTD).ToString

            ' The day is recomputed from the position; for example, record 4 is written with day
            ' 3. This keeps days in order after inserts.
            oMOTDFileIO.strDay = (lngLastRcNo - 1).ToString

            '********************************************************************
            '*  Write Record To End of Microsoft "Message Of The Day" File
            '********************************************************************
            If txtField(enuMOTDFields.fieldStatus).Text = "D" Then
                oMOTDFileIO.eWriteMode = enuWriteMode.wmDeleting
            End If
            blnFileWritten = oMOTDFileIO.WriteMOTDRecord(lngLastRcNo)
        End If
        Return blnFileWritten
    End Function

    ''' <summary>
    ''' Called after opening, after writing a new header and after each add, so the count reflects
    ''' appended records.
    ''' </summary>
    Private Sub RefreshHiMOTDRcNo()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Set Highest Record Number Equal to the Last Record in the Active Microsoft "Message Of The Day" File
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        lngHiMOTDRcNo = oMOTDFileIO.lngHighMOTDRecord()
    End Sub

    ''' <summary>
    ''' Only the four navigation buttons get tips. When the tooltip was never created, nothing
    ''' happens.
    ''' </summary>
    Private Sub SetToolTips()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Set Control ToolTips for Each Control on Form
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        If ttpFwFR_MessageOfTheDayBrowser Is Nothing = False Then

            ttpFwFR_MessageOfTheDayBrowser.SetToolTip(Me.cmdFirst, "First Message")
            ttpFwFR_MessageOfTheDayBrowser.SetToolTip(Me.cmdPrev, "Previous Message")
            ttpFwFR_MessageOfTheDayBrowser.SetToolTip(Me.cmdNext, "Next Message")
            ttpFwFR_MessageOfTheDayBrowser.SetToolTip(Me.cmdLast, "Last Message")


        End If
    End Sub

    ''' <summary>
    ''' The backup reads records through oMOTDFileIO, so it must run while the file is still open.
    ''' The flag is cleared so the backup runs once. Afterwards oMOTDFileIO is Nothing, which is why
    ''' this is only called at the end of OnClosing.
    ''' </summary>
    Private Sub DestroyObjects()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Close any files and destroy any objects.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        ' destroy child objects before Me container (owner).
        If blnBackupMOTD03 Then
            BackupMOTD03()
            blnBackupMOTD03 = False
        End If

        oMOTDFileIO.CloseMOTDFile()
        oMOTDFileIO = Nothing
    End Sub

    ''' <summary>
    ''' Copies records 1 to lngHiMOTDRcNo of the open file, one by one and at the same record
    ''' numbers, into a SafeKeeping folder under the shared MOTD folder, creating the folder if
    ''' needed. Reading through oMOTDFileIO changes its fields, and nothing reads them again before
    ''' the file is closed.
    ''' </summary>
    Private Sub BackupMOTD03()
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Make and then overwrite Microsoft "Message Of The Day" backup file with first record number changed to
        '*    record number one.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim strFolder As String
        Dim motdIO As clsQuaneNex_MessageOfTheDayFileIO
        Dim i16D As Long

        strFolder = Fw_strPelbeNoMOTDFolder & "\" & Fw_strMOTD & "\SafeKeeping"
        If oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMethods).DirectoryExists(strFolder) = False Then
            oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMethods).CreateDirectory(strFolder)
        End If
        i16D = 0
        motdIO = New clsQuaneNex_MessageOfTheDayFileIO
        '2-12-10  Replace Owner with OwnerCS & Manager with ManagerVB
        motdIO.oHcs = oHcs
        motdIO.oHvb = oHvb
        ' Format(3, "0#") yields 03, so the backup file is MOTD03.Fw.
        motdIO.P_strFileSpec = strFolder & "\MOTD" & Format(3, "0#") & ".Fw"
        motdIO.OpenMOTDFile()
        ' The copy is skipped when the backup already has more records than the live file, so
        ' records in a backup are only replaced by a file at least as long.
        If Not motdIO.lngHighMOTDRecord > lngHiMOTDRcNo Then
            For i16D = 1 To lngHiMOTDRcNo
                oMOTDFileIO.ReadMOTDRecord(i16D)
                motdIO.strRecordType = oMOTDFileIO.strRecordType
                motdIO.strStatus = oMOTDFileIO.strStatus
                motdIO.strMOTDenum = oMOTDFileIO.strMOTDenum
                motdIO.strSOTDenum = oMOTDFileIO.strSOTDenum
                motdIO.strDay = oMOTDFileIO.strDay
                motdIO.strMainBookName = oMOTDFileIO.strMainBookName
                motdIO.strSubBookName = oMOTDFileIO.strSubBookName
                motdIO.strMainBookAuthorLastName = oMOTDFileIO.strMainBookAuthorLastName
                motdIO.strMainBookAuthorFirstName = oMOTDFileIO.strMainBookAuthorFirstName
                motdIO.strMainBookAuthorMiddleName = oMOTDFileIO.strMainBookAuthorMiddleName
                motdIO.strMainBookRefPageNumber = oMOTDFileIO.strMainBookRefPageNumber
                motdIO.strSubBookRefStartingChapNumber = oMOTDFileIO.strSubBookRefStartingChapNumber
                motdIO.strSubBookRefEndingChapNumber = oMOTDFileIO.strSubBookRefEndingChapNumber
                motdIO.strSubBookRefStartingVerseNumber = oMOTDFileIO.strSubBookRefStartingVerseNumber
                motdIO.strSubBookRefEndingVerseNumber = oMOTDFileIO.strSubBookRefEndingVerseNumber
                motdIO.strMessageText = oMOTDFileIO.strMessageText
                motdIO.strDateMonth = oMOTDFileIO.strDateMonth
                motdIO.strDateDay = oMOTDFileIO.strDateDay
                motdIO.strDateYear1 = oMOTDFileIO.strDateYear1
                motdIO.strDateYear2 = oMOTDFileIO.strDateYear2
                motdIO.strDateBCAD = oMOTDFileIO.strDateBCAD
                motdIO.strVoiceOf = oMOTDFileIO.strVoiceOf
                motdIO.strSpeakingTo = oMOTDFileIO.strSpeakingTo
                motdIO.strSpeakingFor = oMOTDFileIO.strSpeakingFor
                motdIO.strCommentary = oMOTDFileIO.strCommentary
                motdIO.strPlace = oMOTDFileIO.strPlace
                motdIO.strUnused = oMOTDFileIO.strUnused
                motdIO.WriteMOTDRecord(i16D)
            Next i16D
        End If
        motdIO.CloseMOTDFile()
        motdIO = Nothing
    End Sub

    ''' <summary>
    ''' Writes header record 1 with type I, the last shown record number in the page-number field,
    ''' and the file date from SetFileDate in the voice field. Load uses wmAdding for an empty file,
    ''' and OnClosing uses wmUpdating.
    ''' </summary>
    Private Sub UpdateLastRcNo(ByVal eWriteMode As enuWriteMode)
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Reset or Defaults the Record 1 Data as follows:
        '*    strMainBookRefPageNumber -- Contains the LAST Sequential Day Number Used
        '*    strRecordType -- Contains a Record Type of I to indicate if it is record number 1.
        '*    strVoiceOf -- Contains the 'Message of the Day File' date.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        '********************************************************************
        '* Reset or Initialize String Variables to "" like Bas Read Procedure
        '********************************************************************
        oMOTDFileIO.Initialization()

        ' The number stored is whatever lngLastRcNo holds at call time; OnClosing has already
        ' advanced it to the record to show next.
        oMOTDFileIO.strMainBookRefPageNumber = lngLastRcNo.ToString
        oMOTDFileIO.strRecordType = "I"
        oMOTDFileIO.strVoiceOf = SetFileDate()

        Select Case eWriteMode

            Case enuWriteMode.wmAdding
                oMOTDFileIO.eWriteMode = enuWriteMode.wmAdding

            Case enuWriteMode.wmUpdating
                oMOTDFileIO.eWriteMode = enuWriteMode.wmUpdating
        End Select

        oMOTDFileIO.WriteMOTDRecord(1)
    End Sub

    ''' <summary>
    ''' Keeps the shared release-date array in step with the file. A non-empty date from record 1 is
    ''' stored in the current selection's slot and returned; an empty one returns the slot's current
    ''' value unchanged. Scripture uses the eSOTD slot, software tips the eFWSW slot, and every
    ''' other selection the eMOTD slot.
    ''' </summary>
    Private Function GetFileDate(ByVal strFileDateFromRecord1 As String) As String
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  By design, the 'date' of the month the file was created or updated is kept
        '*    in a record of the Message Of The Day File.  As a result the month and year
        '*    date field who's date is the month/year the file was saved is now displayed
        '*    as the file date.  If a specific MOTD has been selected for PelbeNo or
        '*    HPSC, those dates will be displayed for each selction in the title.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim strFileDate As String = ""

        ' The slot written here is the same one LoadControls reads for the title, so the call must
        ' come before LoadControls.
        If eMOTD = enuMessageOfTheDaySelection.motdScripture Then
            If strFileDateFromRecord1.Trim.Length > 0 Then
                strFileDate = strFileDateFromRecord1.Trim
                Fw_strScriptureOfTheDayReleaseDate(eSOTD) = strFileDate
            Else
                strFileDate = Fw_strScriptureOfTheDayReleaseDate(eSOTD)
            End If
        Else
            If eMOTD = enuMessageOfTheDaySelection.motdSoftwareTip Then
                If strFileDateFromRecord1.Trim.Length > 0 Then
                    strFileDate = strFileDateFromRecord1.Trim
                    Fw_strPelbeNoSoftwarePackageReleaseDate(eFWSW) = strFileDate
                Else
                    strFileDate = Fw_strPelbeNoSoftwarePackageReleaseDate(eFWSW)
                End If
            Else
                If eMOTD <> enuMessageOfTheDaySelection.motdScripture And eMOTD <> enuMessageOfTheDaySelection.motdSoftwareTip Then
                    If strFileDateFromRecord1.Trim.Length > 0 Then
                        strFileDate = strFileDateFromRecord1.Trim
                        Fw_strMessageOfTheDayReleaseDate(eMOTD) = strFileDate
                    Else
                        strFileDate = Fw_strMessageOfTheDayReleaseDate(eMOTD)
                    End If
                End If
            End If
        End If
        GetFileDate = strFileDate
    End Function

    ''' <summary>
    ''' Picks the date written into the header from fixed per-selection values, stores it in the
    ''' same shared slot GetFileDate reads, and returns it. Selections without a case, such as
    ''' my-messages, get an empty string, which also clears their slot.
    ''' </summary>
    Private Function SetFileDate() As String
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Set the file date in Record 1 to reflect the date the file was last updated
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


        '********************************************************************
        '* Work Lastly with File Date Piece of Title Bar
        '********************************************************************
        Dim strFileDate As String = ""

        '********************************************************************
        '*  Set the file date either in the global variable Fw_strScriptureOfTheDayReleaseDate
        '*  array which is updated and/or use to set the 'MOTD File Date' in Record 1.
        '********************************************************************
        If eMOTD = enuMessageOfTheDaySelection.motdScripture Then

            Select Case eSOTD
                Case enuScriptureOfTheDaySelection.sotdOldTestament
                    strFileDate = "01-01-17"

                Case enuScriptureOfTheDaySelection.sotdNewTestament
                    strFileDate = "01-01-17"

                Case enuScriptureOfTheDaySelection.sotdGospelsOnly
                    strFileDate = "01-01-17"

                Case enuScriptureOfTheDaySelection.sotdAnotherTestament
                    strFileDate = "01-01-17"
                Case enuScriptureOfTheDaySelection.sotdAncientScripture
                    strFileDate = "01-01-17"

                Case enuScriptureOfTheDaySelection.sotdModernScripture
                    strFileDate = "01-01-17"

                Case enuScriptureOfTheDaySelection.sotdJSStory
                    strFileDate = "01-01-17"
            End Select
            ' The slot is overwritten even when no case matched, with the empty string.
            Fw_strScriptureOfTheDayReleaseDate(eSOTD) = strFileDate
        Else
            If eMOTD = enuMessageOfTheDaySelection.motdSoftwareTip Then
                Select Case eFWSW
                    Case enuPelbeNoSoftwarePackage.fwswFamilySoftware
                        strFileDate = "01-01-17"

                    Case enuPelbeNoSoftwarePackage.fwswFamilyLoanCalculator
                        strFileDate = "01-01-17"

                    Case enuPelbeNoSoftwarePackage.fwswFamilySavingsForecaster
                        strFileDate = "01-01-17"

                End Select
                Fw_strPelbeNoSoftwarePackageReleaseDate(eFWSW) = strFileDate
            Else
                If eMOTD <> enuMessageOfTheDaySelection.motdScripture And eMOTD <> enuMessageOfTheDaySelection.motdSoftwareTip Then
                    Select Case eMOTD
                        Case enuMessageOfTheDaySelection.motdFamousQuotes
                            strFileDate = "01-01-17"

                        Case enuMessageOfTheDaySelection.motdModernDayProphetQuotes
                            strFileDate = "01-01-17"

                    End Select
                    Fw_strMessageOfTheDayReleaseDate(eMOTD) = strFileDate
                End If
            End If
        End If
        SetFileDate = strFileDate
    End Function
    ''' <summary>
    ''' Runs for every close path, but only when the file opened. OK saves the shown record, Cancel
    ''' asks before discarding edits and can stop the close, and other results such as Abort do
    ''' neither. It then advances lngLastRcNo to the next live record, wrapping after the last,
    ''' writes it into the header and closes the file.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Close File and Destroy Objects before OnClosing is processed.
        '* Only do this processing if the OK button is clicked instead of the X (which equals Cancel).
        '*
        '*   In Order to get Application to Terminate, it is necessary to correctly
        '*   unload the owner at the MessageOfTheDayBrowser form level if activated
        '*   as a stand alone and the DialogResult=OK (like it's done in FW/FR Calendar
        '*   now.  The OK, Cancel and X buttons call OnClosing as seen below.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


        If Not blnStartupProblems Then

            ' The save happens before the pointer moves below, because SaveLastRecord writes
            ' whatever lngLastRcNo names.
            If Me.DialogResult = DialogResult.OK Then
                'Save Display Day of The Year to Record 1
                SaveLastRecord()
            End If

            If Me.DialogResult = DialogResult.Cancel Then
                ' Answering No cancels the close and returns at once, leaving the file open and
                ' the header unchanged.
                If WasLastRecordChanged() Then
                    If MsgBox("Exit Without Saving?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
            '********************************************************************
            '*  If this method is entered from OnClosing->DestroyObjects, the
            '*    last record is incremented by one and checked to make sure it is not
            '*    deleted.  If it is, the record, file  and app close procedures
            '*    are ended without updating record one.  If online 1, then the last record
            '*    pointer variables are restored to read the last record before the delete
            '*    flag was turned on and skipping the upate of record 1.
            '********************************************************************
            If lngLastRcNo < lngHiMOTDRcNo Then
                lngLastRcNo += 1
                If FindNextNonDeletedRecord(lngLastRcNo) = False Then
                    lngLastRcNo -= 1
                End If
            Else
                '********************************************************************
                '*  If it is, the record, file  and app close procedures
                '*    are ended without updating record one.  If online 1, then the last record
                '*    pointer variables are restored to read the last record before the delete
                '*    flag was turned on and skipping the upate of record 1.
                '********************************************************************
                If lngHiMOTDRcNo > 1 Then
                    ' If no live record is found from 2 onward, the pointer goes back to the
                    ' record that was shown.
                    Dim i16O As Long = lngLastRcNo
                    lngLastRcNo = 2
                    If FindNextNonDeletedRecord(lngLastRcNo) = False Then
                        lngLastRcNo = i16O
                    End If
                End If
            End If


            ' The header write and cleanup also run after Cancel discarded edits; only the user
            ' answering No above skips them.
            UpdateLastRcNo(enuWriteMode.wmUpdating)
            DestroyObjects()


        End If

    End Sub

    ''' <summary>
    ''' The base class and any attached handlers go first. Only an unhandled request opens the help
    ''' topic, and marking it handled stops further processing.
    ''' </summary>
    Protected Overrides Sub OnHelpRequested(ByVal hevent As System.Windows.Forms.HelpEventArgs)
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Call PelbeNo Monthly Planner Help File or HTML Doc
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Call MyBase.OnHelpRequested(hevent)
        If Not hevent.Handled Then
            Call System.Windows.Forms.Help.ShowHelp(Me, strCHM, System.Windows.Forms.HelpNavigator.Topic, strHelpSpec)
            hevent.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the same topic as the help key does, with no Handled check.
    ''' </summary>
    Private Sub cmdHelp_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Call PelbeNo Monthly Planner Help File or HTML Doc
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        System.Windows.Forms.Help.ShowHelp(Me, strCHM, System.Windows.Forms.HelpNavigator.Topic, strHelpSpec)
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Add New Record, Copy Record, or Insert Record as per user request
        '* When copying or inserting, first save last record changes and then
        '*   save the last record to an intermediate (copy) variables.  On add
        '*   adding, intermediate variables are used as source values to be used
        '*   in the Add process.  On insert 3) insert, first add an empty record
        '*   at the end of the MOTD file, then starting with the last record
        '*   save each MOTD record as you move in descending order down to the
        '*   inserted record number, then restore the intermediate variables to
        '*   seed the values of the inserted record and Then Load Original Values,
        '*   copy values to controls and display title again.
        '*********************************************************
        'Micro-code
        'Add Button is then clicked
        'Message box appears with the following choices
        '1.  If Copy Button has been clicked add code to save, add new record
        '   update add new record with data from text and associate controls
        '   turn off update button  click, close with ok button click
        '   and/or close with X button.
        '   may have to change order of kids.
        '
        '   Add code to save last record before adding a new one.
        '   Make sure changes are filed thru CloseMessageOfTheDayFile
        '   which gets called thru the destroyobjects method of this form.
        '2.  Add new record is no button click is checked.
        '   turn off update button  click, close with ok button click
        '   and/or close with X button.
        '   Make sure changes are filed thru CloseMessageOfTheDayFile
        '   which gets called thru the destroyobjects method of this form.
        '3.  If Insert is no button click is checked.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim strReference As String = ""
        Dim blnAdded As Boolean
        Dim lngR As Long
        Dim strQ As String = "Add New Message?"


        ' The question text follows the last checked option in the order copy, delete, insert. The
        ' action below checks delete first; that path only saves, and UpdateLastRecord turns the
        ' save into a delete or undelete.
        If chkCopyInsteadOfAdd.Checked Then strQ = "Copy Message?"
        If chkDeleteInsteadOfAdd.Checked Then strQ = "Delete Message?"
        If chkInsertInsteadOfAdd.Checked Then strQ = "Insert Message?"

        ' The empty-file prompt is remembered before AddRecord replaces the reference text, so the
        ' save prompt can follow the first add.
        If txtReference.Text = "Empty Message File" & vbCrLf & "Click [Add]" Then
            strReference = txtReference.Text
        End If

        ' Answering No does nothing at all: no save and no add.
        If MsgBox(strQ, MsgBoxStyle.YesNo, " ") = MsgBoxResult.Yes Then
            If chkDeleteInsteadOfAdd.Checked Then
                SaveLastRecord()
                Exit Sub
            End If
            ' The insert position is the record on screen, captured before AddRecord moves
            ' lngLastRcNo to the end.
            If chkInsertInsteadOfAdd.Checked Then lngCurrentRcNo = lngLastRcNo
            ' Copy first saves the current record into the copy buffer, then appends a record
            ' seeded from it.
            If chkCopyInsteadOfAdd.Checked Then
                SaveLastRecord(True)
                blnAdded = AddRecord(True)
            Else
                SaveLastRecord()
                blnAdded = AddRecord()
            End If
            ' A successful add makes the text areas editable, which matters for a file that was
            ' empty when LoadControls ran.
            If blnAdded Then
                rtxMessage.ReadOnly = False
                rtxCommentary.ReadOnly = False
                If strReference = "Empty Message File" & vbCrLf & "Click [Add]" Then
                    txtReference.Text = "Type in Your Message" & vbCrLf & "Click [Save]"
                    If blnUpdateMode Then
                        If Not blnStandAloneMode Then
                            chkTest.Visible = True
                        End If
                    End If
                End If
            End If
            ' Insertion moves every record from lngCurrentRcNo upward one place and writes the new
            ' record in the freed slot. For example, with lngHiMOTDRcNo = 7 after the add and
            ' lngCurrentRcNo = 4, records 6, 5 and 4 are rewritten to 7, 6 and 5 with days 6, 5
            ' and 4. The loop descends from the top, so no record is overwritten before it has
            ' moved.
            If chkInsertInsteadOfAdd.Checked Then
                If lngHiMOTDRcNo > lngCurrentRcNo Then
                    ' The appended record's values are buffered first: for copy-insert they are
                    ' the copied record, otherwise the default new record.
                    oMOTDFileIO.ReadMOTDRecord(lngHiMOTDRcNo)
                    CopyMOTDValues()
                    For lngR = lngHiMOTDRcNo To lngCurrentRcNo + 1 Step -1
                        oMOTDFileIO.ReadMOTDRecord(lngR - 1)
                        oMOTDFileIO.strDay = (lngR - 1).ToString
                        oMOTDFileIO.eWriteMode = enuWriteMode.wmUpdating
                        oMOTDFileIO.WriteMOTDRecord(lngR)
                    Next lngR
                    RestoreCopyValues()
                    ' The inserted record takes position lngCurrentRcNo. It is written there now,
                    ' so a close without further edits keeps it, and then loaded into the snapshot
                    ' and the screen.
                    oMOTDFileIO.strDay = (lngCurrentRcNo - 1).ToString
                    ' A plain insert gets a default text built from its day; for example, position
                    ' 4 gets "Msg3 Inserted".
                    If Not chkCopyInsteadOfAdd.Checked Then
                        oMOTDFileIO.strMessageText = ("Msg" & oMOTDFileIO.strDay & " Inserted")
                    End If
                    oMOTDFileIO.WriteMOTDRecord(lngCurrentRcNo)


                    LoadOrigValues()
                    CopyValuesToControls()
                    lngLastRcNo = lngCurrentRcNo
                    DisplayTitleSection()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves, then rebuilds the reference from the saved fields. The save prompt that
    ''' DisplayTitleSection shows for my-messages is cleared only when it was already on screen
    ''' before the save.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Save any changes or additions made to the last record
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim strReference As String = ""

        If txtReference.Text = "Type in Your Message" & vbCrLf & "Click [Save]" Then
            strReference = txtReference.Text
        End If

        SaveLastRecord()
        DisplayTitleSection()
        If strReference = "Type in Your Message" & vbCrLf & "Click [Save]" Then
            txtReference.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Slides are numbered from 1, one below their record number. For example, with lngHiMOTDRcNo =
    ''' 11 the prompt offers 1 to 10, and choosing 4 shows record 5. The current record is saved
    ''' before the jump, and deleted records are not skipped here.
    ''' </summary>
    Private Sub txtDay_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDay.DoubleClick
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Allow user to select a random slide.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim lngMaxNumberOfSlides As Long = 0
        Dim strInputMsg As String
        Dim strChosenSlideNo As String

        If lngHiMOTDRcNo > 2 Then
            ' The form is sent back while the input box is up and brought to the front again
            ' afterwards, whatever the user entered.
            Me.SendToBack()
            strInputMsg = "Choose a" & vbCrLf & "Number Between" & vbCrLf & "1 and " & (lngHiMOTDRcNo - 1).ToString
            strChosenSlideNo = InputBox(strInputMsg, "Select Slide", Me.txtDay.Text)
            ' The entry must be 1 to 5 characters, numeric and within range; an empty entry from
            ' Cancel, 0, or a number past the last slide changes nothing.
            If strChosenSlideNo.Length > 0 And strChosenSlideNo.Length <= 5 Then
                If IsNumeric(strChosenSlideNo) Then
                    lngMaxNumberOfSlides = CLng(strChosenSlideNo)
                    If lngMaxNumberOfSlides > 0 And lngMaxNumberOfSlides < lngHiMOTDRcNo Then
                        SaveLastRecord()
                        lngLastRcNo = lngMaxNumberOfSlides + 1
                        frmFwFR_MessageOfTheDayBrowser_LoadData()
                    End If
                End If
            End If
            Me.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Save is revealed only after loading, outside browse-only and in update mode. Only
    ''' SaveLastRecord hides it again.
    ''' </summary>
    Private Sub rtxMessage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtxMessage.TextChanged, rtxCommentary.TextChanged
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Checks for user text typing changes in text areas
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        If blnInitialLoadComplete Then
            If Not blnBrowseOnly Then
                If blnUpdateMode Then
                    cmdSave.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The status box is in this list, so typing D there also reveals Save; txtDay is not in the
    ''' list.
    ''' </summary>
    Private Sub txtDateBCAD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDateBCAD.TextChanged, txtDateDay.TextChanged, txtDateMonth.TextChanged, txtDateYear1.TextChanged, txtDateYear2.TextChanged, txtEndingChapterNumber.TextChanged, txtEndingVerserNumber.TextChanged, txtMainBookAuthorFirstName.TextChanged, txtMainBookAuthorLastName.TextChanged, txtMainBookAuthorMiddleName.TextChanged, txtMainBookName.TextChanged, txtPlace.TextChanged, txtRefPageNumber.TextChanged, txtSpeakingFor.TextChanged, txtSpeakingTo.TextChanged, txtStartingChapterNumber.TextChanged, txtStartingVerserNumber.TextChanged, txtSubBookName.TextChanged, txtVoiceOf.TextChanged, txtStatus.TextChanged
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Checks for user text typing changes in all text areas except message and commentary
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        If blnInitialLoadComplete Then
            If Not blnBrowseOnly Then
                If blnUpdateMode Then
                    cmdSave.Visible = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the shown record before moving, and beeps at the last record instead of wrapping.
    ''' Skipping deleted records can land past the next record; if every following record is
    ''' deleted, the search turns back to an earlier live record.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Display screen contents of the next highest message record in the Microsoft "Message Of The Day" file.
        '* CWGS method
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If lngHiMOTDRcNo > 1 Then
            If lngLastRcNo < lngHiMOTDRcNo Then
                SaveLastRecord()
                lngLastRcNo += 1
                If Not FindNextNonDeletedRecord(lngLastRcNo) Then
                    lngLastRcNo -= 1
                End If
                frmFwFR_MessageOfTheDayBrowser_LoadData()
            Else
                oHvb.GetObj(enuObjectHandle.ohMethods).SoundBeep
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves lngRcNo (ByRef) forward to the first record whose status is not "D". Past the last
    ''' record it searches backward instead, once. In update mode it returns True without reading,
    ''' so deleted records are shown and can be undeleted. When no live record is found, lngRcNo is
    ''' left as it came.
    ''' </summary>
    Private Function FindNextNonDeletedRecord(ByRef lngRcNo As Long, Optional ByVal blnTurnBack As Boolean = True) As Boolean
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Find the next non-deleted Message of the Day Record
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim blnFound As Boolean = False
        Dim lngStartRcNo As Long = lngRcNo

        ' Each step reads the record, so after the loop the file object holds the last record
        ' read; LoadData reads the chosen record again anyway.
        If Not blnUpdateMode Then
            Do Until lngRcNo > lngHiMOTDRcNo
                oMOTDFileIO.ReadMOTDRecord(lngRcNo)
                If oMOTDFileIO.strStatus <> "D" Then
                    blnFound = True
                    Exit Do
                Else
                    ' Example: with lngHiMOTDRcNo = 8, records 6 to 8 deleted and a start at 6,
                    ' records 6, 7 and 8 are read. At 8 the search turns back, and
                    ' FindPrevNonDeletedRecord reads 8, 7, 6 and 5, stopping at 5.
                    If lngRcNo < lngHiMOTDRcNo Then
                        lngRcNo += 1
                    Else
                        ' Passing False on the reverse call stops the two searches from handing
                        ' off to each other forever.
                        If blnTurnBack Then blnFound = FindPrevNonDeletedRecord(lngRcNo, False)
                        Exit Do
                    End If
                End If
            Loop
        Else
            blnFound = True
        End If
        ' Restoring the start value matters because the callers undo their own step with += 1 or
        ' -= 1 when the search fails.
        If Not blnFound Then lngRcNo = lngStartRcNo
        Return blnFound
    End Function

    ''' <summary>
    ''' Needs two messages and a shown record above 2, since record 2 is the first message. Beeps at
    ''' the first message instead of wrapping.
    ''' </summary>
    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Display screen contents of the previous message record in the Microsoft "Message Of The Day" file.
        '* CWGS method
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If lngHiMOTDRcNo > 2 Then
            If lngLastRcNo > 2 Then
                SaveLastRecord()
                lngLastRcNo -= 1
                If Not FindPrevNonDeletedRecord(lngLastRcNo) Then
                    lngLastRcNo += 1
                End If
                frmFwFR_MessageOfTheDayBrowser_LoadData()
            Else
                oHvb.GetObj(enuObjectHandle.ohMethods).SoundBeep
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors FindNextNonDeletedRecord. It moves lngRcNo back, never below record 2, and when
    ''' record 2 is deleted it searches forward instead, once.
    ''' </summary>
    Private Function FindPrevNonDeletedRecord(ByRef lngRcNo As Long, Optional ByVal blnTurnBack As Boolean = True) As Boolean
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Find the previous non-deleted Message of the Day Record
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim blnFound As Boolean = False
        Dim lngStartRcNo As Long = lngRcNo
        If Not blnUpdateMode Then
            ' The loop floor is 2, so the header is never read as a message. A deleted record 2
            ' sends the search forward once.
            Do Until lngRcNo < 2
                oMOTDFileIO.ReadMOTDRecord(lngRcNo)
                If oMOTDFileIO.strStatus <> "D" Then
                    blnFound = True
                    Exit Do
                Else
                    If lngRcNo > 2 Then
                        lngRcNo -= 1
                    Else
                        If blnTurnBack Then blnFound = FindNextNonDeletedRecord(lngRcNo, False)
                        Exit Do
                    End If
                End If
            Loop
        Else
            blnFound = True
        End If
        If Not blnFound Then lngRcNo = lngStartRcNo
        Return blnFound
    End Function

    ''' <summary>
    ''' Starts at record 2 and moves forward past deleted records. If none is found, the previously
    ''' shown record stays; there is no beep when it is already first.
    ''' </summary>
    Private Sub cmdFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFirst.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Display screen contents of the first message record in the Microsoft "Message Of The Day" file.
        '* CWGS method
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If lngHiMOTDRcNo > 1 Then
            If lngLastRcNo > 1 Then
                Dim lngC As Long = lngLastRcNo
                SaveLastRecord()
                lngLastRcNo = 2
                If FindNextNonDeletedRecord(lngLastRcNo) = False Then
                    lngLastRcNo = lngC
                End If
                frmFwFR_MessageOfTheDayBrowser_LoadData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts at the highest record and moves back past deleted records. If none is found, the
    ''' previously shown record stays.
    ''' </summary>
    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Display screen contents of the last message record in the Microsoft "Message Of The Day" file.
        '* CWGS method
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If lngHiMOTDRcNo > 1 Then
            If lngLastRcNo > 1 Then
                Dim lngC As Long = lngLastRcNo
                SaveLastRecord()
                lngLastRcNo = lngHiMOTDRcNo
                If FindPrevNonDeletedRecord(lngLastRcNo) = False Then
                    lngLastRcNo = lngC
                End If
                frmFwFR_MessageOfTheDayBrowser_LoadData()
            End If
        End If
    End Sub


    ''' <summary>
    ''' When checked, the message box takes the whole editor area: for my-messages it covers the
    ''' reference box, otherwise it starts at the first field label and the editors are hidden. When
    ''' unchecked, the remembered layout returns, and the editors come back only when Add is visible
    ''' or blnCandyRee1 is set.
    ''' </summary>
    Private Sub chkTest_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTest.CheckedChanged
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Expand or Contract Controls
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If blnInitialLoadComplete Then
            If chkTest.Checked Then
                If eMOTD = enuMessageOfTheDaySelection.motdMyMessages Then
                    rtxMessage.Top = txtReference.Top
                    rtxMessage.Height = i16MessageTextBottom - rtxMessage.Top
                    txtReference.Visible = False
                Else
                    rtxMessage.Top = lblField(enuMOTDFields.fieldMainBookName).Top
                    rtxMessage.Height = i16MessageTextBottom - rtxMessage.Top
                    SetUpdateControlsVisibility(False)
                End If
            Else
                If eMOTD = enuMessageOfTheDaySelection.motdMyMessages Then
                    rtxMessage.Top = lblField(enuMOTDFields.fieldMainBookName).Top
                    rtxMessage.Height = i16MessageTextBottom - rtxMessage.Top
                    txtReference.Visible = True
                Else
                    rtxMessage.Top = i16MessageTextTop
                    rtxMessage.Height = i16MessageTextBottom - rtxMessage.Top
                    If blnCandyRee1 Or cmdAdd.Visible Then
                        SetUpdateControlsVisibility(True)
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Despite the name, this opens the options dialog in stand-alone mode and hands it the
    ''' selection and preferences. OK copies the choices back and closes this form with OK, so
    ''' OnClosing saves the shown record. Abort closes with Abort, which skips both the save and the
    ''' prompt. Any other result leaves this form open.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*   cmdCancel command button was added, as there currently is no Msgbox for the
        '   Cancel() X Button.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Dim strSave As String
        Dim frmOptionsOnTheFly As QuaneNex_MessageOfTheDayOptions

        '********************************************************************
        'This is only functional if MessageOfTheDayBrowser is used in standalone mode
        'to either (a) change the 'Message of the Day' or (b) preferences or (c) both.
        '********************************************************************

        If blnStandAloneMode Then
            strSave = ""
            '********************************************************************
            '*  Instantiate MOTD form variable
            '********************************************************************
            frmOptionsOnTheFly = New QuaneNex_MessageOfTheDayOptions
            frmOptionsOnTheFly.TopMost = True
            '********************************************************************
            frmOptionsOnTheFly.oHvb = Me.oHvb
            '2-8-10  Add  CS
            frmOptionsOnTheFly.oHrs = oHrs
            frmOptionsOnTheFly.oHcs = oHcs

            '********************************************************************
            frmOptionsOnTheFly.eMOTD = Me.eMOTD
            frmOptionsOnTheFly.eSOTD = Me.eSOTD
            frmOptionsOnTheFly.eFWSW = Me.eFWSW

            frmOptionsOnTheFly.P_blnActivateMessageOfTheDayFeature = True

            '********************************************************************
            '*  Set default value so the form shows up smackdab in the very middle.
            '********************************************************************
            frmOptionsOnTheFly.P_blnShowAllChoicesRegardlessOfReligPref = P_blnShowAllChoicesRegardlessOfReligPref
            frmOptionsOnTheFly.P_blnLDSReligPref = P_blnLDSReligPref
            frmOptionsOnTheFly.P_blnCHRReligPref = P_blnCHRReligPref
            frmOptionsOnTheFly.P_blnJEWReligPref = P_blnJEWReligPref
            frmOptionsOnTheFly.StartPosition = FormStartPosition.CenterParent
            frmOptionsOnTheFly.chkActivateMessageOfTheDayFeature.Visible = False
            frmOptionsOnTheFly.cmdBrowse.Visible = False
            frmOptionsOnTheFly.blnStandAloneMode = True
            ' Unchecking chkTest first puts the normal layout back before the dialog opens.
            chkTest.Checked = False
            If blnCandyRee1 Then frmOptionsOnTheFly.blnCandyRee1 = True
            ' The new selection values are stored on this form, but the file already open stays as
            ' it is; this form closes right after.
            If frmOptionsOnTheFly.ShowDialog() = DialogResult.OK Then
                '********************************************************************
                '*  30.  if dialog result = ok then
                '********************************************************************
                'Release mode entered value(s) to prompt for new 'Message of the Day' section, and
                eMOTD = frmOptionsOnTheFly.eMOTD
                eSOTD = frmOptionsOnTheFly.eSOTD
                eFWSW = frmOptionsOnTheFly.eFWSW

                If frmOptionsOnTheFly.blnCandyRee1 Then
                    blnCandyRee1 = True
                Else
                    blnCandyRee1 = False
                End If
                '*** 5-9-02 - Update From Options
                P_blnShowAllChoicesRegardlessOfReligPref = frmOptionsOnTheFly.P_blnShowAllChoicesRegardlessOfReligPref
                P_blnLDSReligPref = frmOptionsOnTheFly.P_blnLDSReligPref
                P_blnCHRReligPref = frmOptionsOnTheFly.P_blnCHRReligPref
                P_blnJEWReligPref = frmOptionsOnTheFly.P_blnJEWReligPref
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
            ' The options form's result is read again after ShowDialog, so an Abort from it closes
            ' this form too.
            If frmOptionsOnTheFly.DialogResult = DialogResult.Abort Then
                Me.DialogResult = DialogResult.Abort
                Me.Close()
            End If

            ' The dialog is disposed on every path, including after this form's Close was
            ' requested.
            frmOptionsOnTheFly.Dispose()
            frmOptionsOnTheFly = Nothing
        End If


    End Sub

#Region " Religion Preferences Properties"
    ''' <summary>
    ''' Plain pass-through properties; setting one changes nothing that this form shows.
    ''' </summary>
    Public Property P_blnShowAllChoicesRegardlessOfReligPref() As Boolean
        Set(ByVal Value As Boolean)
            '** Do not prevent new messages from appearing when altering religious preferences
            mvarP_blnShowAllChoicesRegardlessOfReligPref = Value
        End Set
        Get
            P_blnShowAllChoicesRegardlessOfReligPref = mvarP_blnShowAllChoicesRegardlessOfReligPref
        End Get
    End Property

    Public Property P_blnLDSReligPref() As Boolean
        Set(ByVal Value As Boolean)
            mvarP_blnLDSReligPref = Value
        End Set
        Get
            P_blnLDSReligPref = mvarP_blnLDSReligPref
        End Get
    End Property

    Public Property P_blnCHRReligPref() As Boolean
        Set(ByVal Value As Boolean)
            mvarP_blnCHRReligPref = Value
        End Set
        Get
            P_blnCHRReligPref = mvarP_blnCHRReligPref
        End Get
    End Property

    Public Property P_blnJEWReligPref() As Boolean
        Set(ByVal Value As Boolean)
            mvarP_blnJEWReligPref = Value
        End Set
        Get
            P_blnJEWReligPref = mvarP_blnJEWReligPref
        End Get
    End Property


#End Region

    ''' <summary>
    ''' Checking or unchecking reveals Save, since the delete or undelete is only carried out when
    ''' the record is next saved.
    ''' </summary>
    Private Sub chkDeleteInsteadOfAdd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeleteInsteadOfAdd.CheckedChanged
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* When Delete Instead of Add Checked (Set Show Save btn or Show Close btn
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        cmdSave.Visible = True
    End Sub


    ''' <summary>
    ''' Acts only in stand-alone mode, where the button reads Exit.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Close QuaneNex_MessageOfTheDayBrowser Form
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If blnStandAloneMode Then
            Me.Close()
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub


    ''' <summary>
    ''' Builds the print text with a second file object that reads the same file from record 1 to
    ''' the highest, skipping records marked D. strFileN receives the base name plus the file date
    ''' for the title. Each record becomes its reference pieces on one line, the wrapped message,
    ''' the day, years and era, voice and audience, the wrapped commentary and the place, followed
    ''' by a blank line.
    ''' </summary>
    Private Function getPrintString(ByRef strFileN As String) As String
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Build the printable text of all non-deleted messages in the active file
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim strThisTip As String = ""
        Dim lngMaxNumberOfSlides As Long = 0
        Dim lngFileNo As Long = 0
        Dim lngR As Long
        Dim strFileDateFromRecord1 As String = ""
        Dim strFileDateAfterRetrieved As String = ""
        Dim strMessageText As String = ""
        Dim strLineText As String = ""
        Dim strSaveItem As String

        ' The shared file is closed before the second object opens the same spec, and reopened at
        ' the end. oMOTDFileIO must not be used while this runs.
        If oMOTDFileIO.IsMOTDFileOpen() Then oMOTDFileIO.CloseMOTDFile()
        Dim oMOTDFileIO2 As clsQuaneNex_MessageOfTheDayFileIO = New clsQuaneNex_MessageOfTheDayFileIO

        oMOTDFileIO2.oHcs = oHcs
        oMOTDFileIO2.oHvb = oHvb
        oMOTDFileIO2.AssignFileSpec(eMOTD, eSOTD, eFWSW)
        ' With no file spec, nothing is read and the result is empty, so cmdPrint_Click shows no
        ' dialog.
        If oMOTDFileIO2.P_strFileSpec.Length > 0 Then
            oMOTDFileIO2.OpenMOTDFile()
            strFileN = oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMethods).GetBaseNameFromPath(oMOTDFileIO2.P_strFileSpec.Trim)
            lngMaxNumberOfSlides = oMOTDFileIO2.lngHighMOTDRecord()
            If lngMaxNumberOfSlides > 0 Then
                'Read record 1 to get the today's day that is used as the 1st message of the day slide
                oMOTDFileIO2.ReadMOTDRecord(1)
                '********************************************************************************************************
                '*  Create Microsoft "Message Of The Day" file keeping the file create date at the end of 'Record 1'
                '********************************************************************************************************
                strFileDateFromRecord1 = oMOTDFileIO2.strMainBookRefPageNumber
                ' GetFileDate also refreshes the shared release-date slot, as it does in Load.
                strFileDateAfterRetrieved = GetFileDate(oMOTDFileIO2.strVoiceOf)
                strFileN = strFileN & " (" & strFileDateAfterRetrieved & ")"
                If IsNumeric(strFileDateFromRecord1) Then
                    lngFileNo = CLng(strFileDateFromRecord1)
                End If
            Else
                '********************************************************************************************************
                '*  Create Microsoft "Message Of The Day" file keeping the file create date at the end of 'Record 1'
                '********************************************************************************************************
                lngFileNo = 1
            End If

            ' The loop starts at record 1, so the header passes through the same status filter as
            ' the messages.
            If lngMaxNumberOfSlides >= 1 Then
                For lngR = 1 To lngMaxNumberOfSlides
                    If oMOTDFileIO2.ReadMOTDRecord(lngR) Then
                        If oMOTDFileIO2.strStatus <> "D" Then
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strDay)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strMainBookName)
                            ' String.Contains returns True for an empty string, so an empty sub
                            ' book name adds nothing. A sub name already inside the main name is
                            ' also left out; otherwise it follows a dash.
                            If Not oMOTDFileIO2.strMainBookName.Contains(oMOTDFileIO2.strSubBookName) Then
                                strThisTip = strThisTip & "- "
                                strThisTip = strThisTip & getStr(oMOTDFileIO2.strSubBookName)
                            Else
                                strSaveItem = oMOTDFileIO2.strSubBookName
                            End If
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strMainBookAuthorLastName)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strMainBookAuthorFirstName)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strMainBookAuthorMiddleName)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strMainBookRefPageNumber)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strSubBookRefStartingChapNumber)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strSubBookRefEndingChapNumber)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strSubBookRefStartingVerseNumber)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strSubBookRefEndingVerseNumber)
                            ' A blank line separates the reference pieces from the message.
                            strThisTip = strThisTip & (vbCrLf & vbCrLf)

                            strMessageText = oMOTDFileIO2.strMessageText
                            If strMessageText.Length > 0 Then
                                ' Each GrabLineFromMultiLineString call removes at least one
                                ' character from strMessageText, so this loop ends. A returned
                                ' vbCrLf marks an empty line and is added without a second line
                                ' break.
                                While strMessageText.Length > 0
                                    strLineText = GrabLineFromMultiLineString(strMessageText, 90)
                                    If strLineText.Length > 0 Then
                                        If strLineText <> vbCrLf Then
                                            strThisTip = strThisTip & (strLineText & vbCrLf)
                                        Else
                                            strThisTip = strThisTip & (strLineText)
                                        End If
                                    End If
                                End While
                            End If

                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strDateDay)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strDateYear1)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strDateYear2)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strDateBCAD)

                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strVoiceOf)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strSpeakingTo)
                            strThisTip = strThisTip & getStr(oMOTDFileIO2.strSpeakingFor)

                            strMessageText = oMOTDFileIO2.strCommentary
                            If strMessageText.Length > 0 Then
                                ' The commentary is set off by one line break. Empty-line markers
                                ' are dropped here, unlike in the message.
                                If strMessageText.Length > 0 Then strThisTip = strThisTip & (vbCrLf)
                                While strMessageText.Length > 0
                                    strLineText = GrabLineFromMultiLineString(strMessageText, 90)
                                    If strLineText.Length > 0 Then
                                        If strLineText <> vbCrLf Then
                                            strThisTip = strThisTip & (strLineText & vbCrLf)
                                        End If
                                    End If
                                End While
                            End If

                            strMessageText = oMOTDFileIO2.strPlace
                            If strMessageText.Length > 0 Then
                                strThisTip = strThisTip & (strMessageText & vbCrLf)
                            End If

                            strThisTip = strThisTip & (vbCrLf & vbCrLf)
                        End If
                    End If
                Next
            End If
            oMOTDFileIO2.CloseMOTDFile()
        End If
        ' The shared file is reopened only if it has a spec, which Load guaranteed before any
        ' record was shown.
        If oMOTDFileIO.P_strFileSpec.Length > 0 Then
            oMOTDFileIO.OpenMOTDFile()
        End If

        Return strThisTip
    End Function

    ''' <summary>
    ''' Adds a trailing space to non-empty pieces so joined fields stay apart; empty fields add
    ''' nothing, so the gaps don't double up.
    ''' </summary>
    Private Function getStr(ByVal str As String) As String
        If str.Length > 0 Then
            getStr = str & " "
        Else
            getStr = ""
        End If
    End Function

    ''' <summary>
    ''' Cuts the next printable line off the front of strC and returns it; strC is ByRef, so the
    ''' caller's string shrinks. A line feed within the first i16LineLength characters ends the line
    ''' there. Otherwise whole words, each with its trailing space, are taken while the line stays
    ''' within the limit.
    ''' </summary>
    Public Function GrabLineFromMultiLineString(ByRef strC As String, ByVal i16LineLength As Short) As String
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Adapted from:  PelbeNo Generics  Generics VB  GenericsVB.bas
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  Returns the next complete line a variable length string of up to i16LineLength
        '*  consisting of characters, words separated by spaces, and explicit carriage
        '*  return & line feeds (Chr(13) & Chr(10).
        '*  Number of characters to strip from the initial variable length multiline
        '*  string by seeing how many characters have been included to create the string
        '*  to return.
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Dim strGrabLineFromMultiLineString As String = ""
        Dim i16Cr As Short
        Dim i16Sp As Short
        Dim strTemp As String
        Dim strLine As String

        ' Case 1:  Line Feed Found within specified number of characters
        i16Cr = strC.IndexOf(vbLf)
        ' Example with limit 90: "ab cd", a line feed and "ef" return "ab cd" and leave "ef". The
        ' line feed is consumed, but a carriage return before it stays on the returned line. A
        ' line feed at position 0 with text after it returns vbCrLf, so the caller can tell an
        ' empty line from a finished string.
        If i16Cr > -1 And i16Cr <= i16LineLength Then
            'Case 1:  Line Feed Found within specified number of characters
            strGrabLineFromMultiLineString = strC.Substring(0, i16Cr)
            strC = strC.Substring(i16Cr + 1, strC.Length - (i16Cr + 1))
            If i16Cr = 0 Then
                If strC.Length > 0 Then
                    strGrabLineFromMultiLineString = vbCrLf
                End If
            End If
        Else
            'Cases 2, 3, and 4
            'Case 2:  First space character longer than string is length i16LineLength.
            'Cases 3 and 4:  Last piece of string and less than or greater than string is length i16LineLength
            Do
                ' Example with limit 10 and "aaaa bbbb cccc": "aaaa " (5) fits and "aaaa bbbb "
                ' (10) fits. The last word would make 14, so the call returns "aaaa bbbb " and
                ' leaves "cccc" for the next call.
                i16Sp = strC.IndexOf(" ")
                If i16Sp > -1 Then
                    'Returns word piece in the original string if found.
                    strTemp = strC.Substring(0, i16Sp + 1)
                    strLine = strGrabLineFromMultiLineString & strTemp
                    If strLine.Length <= i16LineLength Then
                        strGrabLineFromMultiLineString = strLine
                        strC = strC.Substring(i16Sp + 1, strC.Length - (i16Sp + 1))
                    Else
                        ' A word too long for any line is a line of its own; the text after it stays.
                        If strTemp.Length > i16LineLength And strGrabLineFromMultiLineString.Length = 0 Then
                            ' For example, with limit 10, "abcdefghijkl xy" returns "abcdefghijkl
                            ' " and leaves "xy".
                            strGrabLineFromMultiLineString = strTemp
                            strC = strC.Substring(i16Sp + 1, strC.Length - (i16Sp + 1))
                        End If
                        Exit Do
                    End If
                Else
                    ' When no space is left, the rest is the last word. It is taken if it fits, or
                    ' if nothing has been collected yet; otherwise it waits for the next call.
                    If strC.Length > 0 Then
                        strLine = strGrabLineFromMultiLineString & strC
                        If strLine.Length <= i16LineLength OrElse strGrabLineFromMultiLineString.Length = 0 Then
                            strGrabLineFromMultiLineString = strLine
                            strC = ""
                        End If
                    End If
                    Exit Do
                End If
            Loop
        End If
        ' don't return space at start of line
        If strGrabLineFromMultiLineString.Length > 1 Then
            If strGrabLineFromMultiLineString.Chars(0) = " "c Then
                strGrabLineFromMultiLineString = strGrabLineFromMultiLineString.Substring(1, strGrabLineFromMultiLineString.Length - 1)
            End If
        End If
        GrabLineFromMultiLineString = strGrabLineFromMultiLineString

    End Function

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Allow user to print the available messages
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim strFileName As String = ""
        Dim strPrintedMOTD As String = getPrintString(strFileName)

        Dim frmPrint As New QuaneNex_MessageForm

        frmPrint.strWindowText = strFileName
        ' The print form gets the vb handle straight from the backing field, which holds the same
        ' value as oHvb.
        frmPrint.oHvb = Me.mvarP_oObjectHandles_vb
        frmPrint.printPrevMode = True
        frmPrint.strTitleLines(1) = frmPrint.strWindowText
        frmPrint.strTitleLines(2) = "-".PadRight(frmPrint.strTitleLines(1).Length, "-"c)
        frmPrint.strTitleLines(3) = " "
        frmPrint.strMessage = strPrintedMOTD

        If frmPrint.strMessage.Length > 0 Then
            frmPrint.ShowDialog()
        End If

        frmPrint.Dispose()
        frmPrint = Nothing

    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Close QuaneNex_MessageOfTheDayBrowser Form and request the About screen
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If blnStandAloneMode Then
            ' blnAboutClicked is public and set before closing; nothing in this form reads it.
            blnAboutClicked = True
            ' The result is set first, so OnClosing sees OK and saves the record on screen.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' When FwFSF_BuyNow returns False, the form closes with Abort, so OnClosing skips both the
    ''' save and the prompt. When it returns True, the form stays open.
    ''' </summary>
    Private Sub btnBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyNow.Click
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '* Close Calculator and invoke purchase and/or upgrades
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Assign Information to be Passed to for Free Upgrade
        If Not FwFSF_BuyNow(mvarP_oObjectHandles_vb) Then
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Slot numbers shared by txtField, lblField, strOrigValues and strCopyValues. fieldUnused must
    ''' stay equal to ci16MaxMOTDFields, which bounds the arrays. BuildReferenceString uses the raw
    ''' numbers 8 to 15 and 21, so renumbering means updating those too.
    ''' </summary>
    Private Enum enuMOTDFields As Integer
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        '*  For MOTD Control Arrays (txt and lbl)
        '*++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        fieldNone = 0
        fieldRecordType = 1
        fieldStatus = 2
        fieldMOTDenum = 3
        fieldSOTDenum = 4
        fieldDay = 5
        fieldMainBookName = 6
        fieldSubBookName = 7
        fieldMainBookAuthorLastName = 8
        fieldMainBookAuthorFirstName = 9
        fieldMainBookAuthorMiddleName = 10
        fieldMainBookRefPageNumber = 11
        fieldSubBookRefStartingChapNumber = 12
        fieldSubBookRefEndingChapNumber = 13
        fieldSubBookRefStartingVerseNumber = 14
        fieldSubBookRefEndingVerseNumber = 15
        fieldMessageText = 16
        fieldDateMonth = 17
        fieldDateDay = 18
        fieldDateYear1 = 19
        fieldDateYear2 = 20
        fieldDateBCAD = 21
        fieldVoiceOf = 22
        fieldSpeakingTo = 23
        fieldSpeakingFor = 24
        fieldCommentary = 25
        fieldPlace = 26
        fieldUnused = 27
    End Enum

End Class
