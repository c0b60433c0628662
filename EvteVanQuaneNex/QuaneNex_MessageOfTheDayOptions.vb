' Presents the message-of-the-day settings as a modal dialog: the caller fills the public fields
' and properties, the Load handler copies them into check boxes and radio buttons, and OnClosing
' validates the edited state and copies it back only when the dialog ends with OK. Every
' checked-state handler is gated by blnInitialLoadComplete, so setting controls during loading
' does not trigger them. Each handler then funnels into EnableControls, which recomputes which
' controls are visible from the preference flags and check boxes. The Browse button opens
' QuaneNex_MessageOfTheDayBrowser with the current unsaved selections and the same object handles.
Imports EvteVan.EvteVanRS
Imports EvteVan.EvteVanCS

Public Class QuaneNex_MessageOfTheDayOptions
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        components = New System.ComponentModel.Container
        ' Runs after InitializeComponent because it reads and hides btnBuyNow, which only exists
        ' once the designer code has built the controls.
        frmFwFR_MessageOfTheDayOptions_Initialize()
        ' Keeps every CheckedChanged handler inert until LoadControls has finished pushing the
        ' stored settings into the controls; LoadControls sets it to True as its last step.
        blnInitialLoadComplete = False
    End Sub

#End Region

    ''' <summary>
    ''' Selection state exchanged with the caller: read by LoadControls on open, and overwritten by
    ''' OnClosing only when the dialog closes with OK.
    ''' </summary>
    Public eMOTD As enuMessageOfTheDaySelection
    Public eSOTD As enuScriptureOfTheDaySelection
    ''' <summary>
    ''' Supplies the package title shown on the software tip radio button; fwswNone hides and
    ''' disables that choice in EnableControls.
    ''' </summary>
    Public eFWSW As enuPelbeNoSoftwarePackage
    ''' <summary>
    ''' When True, EnableControls never shows the Browse button.
    ''' </summary>
    Public blnStandAloneMode As Boolean
    Public strCHM As String
    Public strHelpSpec As String
    Public blnUpdateMode As Boolean = False
    ''' <summary>
    ''' When True on open, LoadControls pre-fills txtPassword; cmdOk_Click sets it from whether
    ''' txtPassword matches that same literal.
    ''' </summary>
    Public blnCandyRee1 As Boolean = False

    ''' <summary>
    ''' Read by EnableControls and all the change handlers; nothing reacts to control changes while
    ''' this is False.
    ''' </summary>
    Dim blnInitialLoadComplete As Boolean

    Private mvarP_oObjectHandles_vb As QuaneNex_ObjectHandles
    Public Property oHvb() As QuaneNex_ObjectHandles
        Get
            oHvb = mvarP_oObjectHandles_vb
        End Get
        Set(ByVal vNewValue As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles_vb = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' Callers must set oHrs before the form loads, because LoadResources dereferences it to fetch
    ''' the form icon.
    ''' </summary>
    Private mvarP_oObjectHandles_rs As EvteVanRS.EvteVanRS_ObjectHandles
    Public Property oHrs() As EvteVanRS.EvteVanRS_ObjectHandles
        Get
            oHrs = mvarP_oObjectHandles_rs
        End Get
        Set(ByVal vNewValue As EvteVanRS.EvteVanRS_ObjectHandles)
            mvarP_oObjectHandles_rs = vNewValue
        End Set
    End Property

    Private mvarP_oObjectHandles_cs As EvteVanCS.EvteVanCS_ObjectHandles
    Public Property oHcs() As EvteVanCS.EvteVanCS_ObjectHandles
        Get
            oHcs = mvarP_oObjectHandles_cs
        End Get
        Set(ByVal vNewValue As EvteVanCS.EvteVanCS_ObjectHandles)
            mvarP_oObjectHandles_cs = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' The three religious preference flags are updated immediately by the radio handlers, not in
    ''' OnClosing, so they hold the last clicked preference even when the dialog is cancelled.
    ''' </summary>
    Private mvarP_blnLDSReligPref As Boolean
    Public Property P_blnLDSReligPref() As Boolean
        Get
            P_blnLDSReligPref = mvarP_blnLDSReligPref
        End Get
        Set(ByVal vNewValue As Boolean)
            mvarP_blnLDSReligPref = vNewValue
        End Set
    End Property

    Private mvarP_blnCHRReligPref As Boolean
    Public Property P_blnCHRReligPref() As Boolean
        Get
            P_blnCHRReligPref = mvarP_blnCHRReligPref
        End Get
        Set(ByVal vNewValue As Boolean)
            mvarP_blnCHRReligPref = vNewValue
        End Set
    End Property

    Private mvarP_blnJEWReligPref As Boolean
    Public Property P_blnJEWReligPref() As Boolean
        Get
            P_blnJEWReligPref = mvarP_blnJEWReligPref
        End Get
        Set(ByVal vNewValue As Boolean)
            mvarP_blnJEWReligPref = vNewValue
        End Set
    End Property

    Private mvarP_blnActivateMessageOfTheDayFeature As Boolean
    Public Property P_blnActivateMessageOfTheDayFeature() As Boolean
        Get
            P_blnActivateMessageOfTheDayFeature = mvarP_blnActivateMessageOfTheDayFeature
        End Get
        Set(ByVal vNewValue As Boolean)
            mvarP_blnActivateMessageOfTheDayFeature = vNewValue
        End Set
    End Property

    Private mvarP_blnShowAllChoicesRegardlessOfReligPref As Boolean
    Public Property P_blnShowAllChoicesRegardlessOfReligPref() As Boolean
        Get
            P_blnShowAllChoicesRegardlessOfReligPref = mvarP_blnShowAllChoicesRegardlessOfReligPref
        End Get
        Set(ByVal vNewValue As Boolean)
            mvarP_blnShowAllChoicesRegardlessOfReligPref = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' Resets every setting to its "off" default so a form the caller never configures opens with
    ''' the feature inactive and no package.
    ''' </summary>
    Private Sub frmFwFR_MessageOfTheDayOptions_Initialize()
        mvarP_blnLDSReligPref = False
        mvarP_blnCHRReligPref = False
        mvarP_blnJEWReligPref = False
        blnStandAloneMode = False
        mvarP_blnActivateMessageOfTheDayFeature = False
        mvarP_blnShowAllChoicesRegardlessOfReligPref = False
        eMOTD = enuMessageOfTheDaySelection.motdNotActive
        eSOTD = enuScriptureOfTheDaySelection.sotdNotSelected
        eFWSW = enuPelbeNoSoftwarePackage.fwswNone
        strCHM = "PelbeNo.CHM"
        strHelpSpec = "/HTM/Forms/Fw_MessageOfTheDayOptions.htm"

        ' The purchase button is only offered while FwMOTD_TrialFlag is True.
        If FwMOTD_TrialFlag = False Then
            btnBuyNow.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Order matters: controls must hold their values and blnInitialLoadComplete must be True
    ''' before EnableControls, which does nothing while that flag is False.
    ''' </summary>
    Private Sub frmFwFR_MessageOfTheDayOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmFwFR_MessageOfTheDayOptions_LoadResources()
        frmFwFR_MessageOfTheDayOptions_LoadControls()
        frmFwFR_MessageOfTheDayOptions_EnableControls()
    End Sub

    Private Sub frmFwFR_MessageOfTheDayOptions_LoadResources()
        Me.Icon = oHrs.GetObj(EvteVanRS.enuObjectHandle.ohMethods).EvteVanGetIconFromRes("Fw_MOTD")
    End Sub

    Private Sub frmFwFR_MessageOfTheDayOptions_LoadControls()
        ' The message titles come from indices 2 through 5 of Fw_strMessageOfTheDayTitles; the
        ' software tip label is built from the package title instead.
        radSoftwareTip.Text = "Software Tip of the Day (" + Fw_strPelbeNoSoftwarePackageTitles(eFWSW) + ")"
        radFamousQuote.Text = Fw_strMessageOfTheDayTitles(2)
        radMyMessage.Text = Fw_strMessageOfTheDayTitles(3)
        radScripture.Text = Fw_strMessageOfTheDayTitles(4)
        radQuotesFromModernProphets.Text = Fw_strMessageOfTheDayTitles(5)

        radOT.Text = Fw_strScriptureOfTheDayTitles(1)
        radNT.Text = Fw_strScriptureOfTheDayTitles(2)
        radGospels.Text = Fw_strScriptureOfTheDayTitles(3)
        radAnotherTestament.Text = Fw_strScriptureOfTheDayTitles(4)
        ' Ancient scripture takes index 6 and modern scripture index 5, so the title indices do
        ' not follow the order of the controls.
        radAncientScripture.Text = Fw_strScriptureOfTheDayTitles(6)
        radModernScripture.Text = Fw_strScriptureOfTheDayTitles(5)
        radJSStory.Text = Fw_strScriptureOfTheDayTitles(7)

        chkActivateMessageOfTheDayFeature.Checked = mvarP_blnActivateMessageOfTheDayFeature
        chkShowAllChoicesRegardless.Checked = mvarP_blnShowAllChoicesRegardlessOfReligPref

        ' radOth is the fallback when no preference flag is set; any flag that is True then checks
        ' its own radio, and the handlers stay silent because blnInitialLoadComplete is still
        ' False.
        radOth.Checked = True
        If mvarP_blnLDSReligPref Then radLDS.Checked = True
        If mvarP_blnCHRReligPref Then radCHR.Checked = True
        If mvarP_blnJEWReligPref Then radJew.Checked = True

        ' Every message and scripture radio is cleared first, so only the one matching eMOTD and
        ' eSOTD ends up checked, and values such as motdNotActive or sotdNotSelected leave all of
        ' them cleared.
        radSoftwareTip.Checked = False
        radFamousQuote.Checked = False
        radMyMessage.Checked = False
        radScripture.Checked = False
        radQuotesFromModernProphets.Checked = False
        Call TurnScriptureRADOff()
        Select Case eMOTD
            Case enuMessageOfTheDaySelection.motdSoftwareTip
                radSoftwareTip.Checked = True
            Case enuMessageOfTheDaySelection.motdFamousQuotes
                radFamousQuote.Checked = True
            Case enuMessageOfTheDaySelection.motdMyMessages
                radMyMessage.Checked = True
            Case enuMessageOfTheDaySelection.motdScripture
                radScripture.Checked = True
            Case enuMessageOfTheDaySelection.motdModernDayProphetQuotes
                radQuotesFromModernProphets.Checked = True
        End Select

        Select Case eSOTD
            Case enuScriptureOfTheDaySelection.sotdOldTestament
                radOT.Checked = True
            Case enuScriptureOfTheDaySelection.sotdNewTestament
                radNT.Checked = True
            Case enuScriptureOfTheDaySelection.sotdGospelsOnly
                radGospels.Checked = True
            Case enuScriptureOfTheDaySelection.sotdAnotherTestament
                radAnotherTestament.Checked = True
            Case enuScriptureOfTheDaySelection.sotdModernScripture
                radModernScripture.Checked = True
            Case enuScriptureOfTheDaySelection.sotdAncientScripture
                radAncientScripture.Checked = True
            Case enuScriptureOfTheDaySelection.sotdJSStory
                radJSStory.Checked = True
        End Select

        If blnCandyRee1 Then txtPassword.Text = "<update-password>"

        ' From here on, control changes trigger the handlers below.
        blnInitialLoadComplete = True

    End Sub
    ''' <summary>
    ''' Clears every scripture sub-choice; used when the user picks a message type other than
    ''' scripture, and before applying eSOTD on load.
    ''' </summary>
    Private Sub TurnScriptureRADOff()
        radOT.Checked = False
        radNT.Checked = False
        radGospels.Checked = False
        radAnotherTestament.Checked = False
        radAncientScripture.Checked = False
        radModernScripture.Checked = False
        radJSStory.Checked = False
    End Sub

    ''' <summary>
    ''' Builds the selection from the controls, not from the stored fields. Both outputs start as
    ''' "not active/not selected" and stay that way when the feature check box is clear. Later tests
    ''' overwrite earlier ones, so if several radios were checked the last one tested wins. Example:
    ''' feature checked, radScripture and radNT checked gives motdScripture and sotdNewTestament.
    ''' Feature unchecked gives motdNotActive and sotdNotSelected whatever radios are checked.
    ''' </summary>
    Private Sub GetCurrentSelections(ByRef eM As enuMessageOfTheDaySelection, ByRef eS As enuScriptureOfTheDaySelection)
        eM = enuMessageOfTheDaySelection.motdNotActive
        eS = enuScriptureOfTheDaySelection.sotdNotSelected
        ' The scripture sub-choice is read even when radScripture is not checked; this depends on
        ' the other message handlers clearing the scripture radios through TurnScriptureRADOff.
        If chkActivateMessageOfTheDayFeature.Checked Then
            If radSoftwareTip.Checked Then
                eM = enuMessageOfTheDaySelection.motdSoftwareTip
            End If
            If radFamousQuote.Checked Then
                eM = enuMessageOfTheDaySelection.motdFamousQuotes
            End If
            If radMyMessage.Checked Then
                eM = enuMessageOfTheDaySelection.motdMyMessages
            End If
            If radScripture.Checked Then
                eM = enuMessageOfTheDaySelection.motdScripture
            End If
            If radQuotesFromModernProphets.Checked Then
                eM = enuMessageOfTheDaySelection.motdModernDayProphetQuotes
            End If
            If radOT.Checked Then
                eS = enuScriptureOfTheDaySelection.sotdOldTestament
            End If
            If radNT.Checked Then
                eS = enuScriptureOfTheDaySelection.sotdNewTestament
            End If
            If radGospels.Checked Then
                eS = enuScriptureOfTheDaySelection.sotdGospelsOnly
            End If
            If radAnotherTestament.Checked Then
                eS = enuScriptureOfTheDaySelection.sotdAnotherTestament
            End If
            If radModernScripture.Checked Then
                eS = enuScriptureOfTheDaySelection.sotdModernScripture
            End If
            If radAncientScripture.Checked Then
                eS = enuScriptureOfTheDaySelection.sotdAncientScripture
            End If
            If radJSStory.Checked Then
                eS = enuScriptureOfTheDaySelection.sotdJSStory
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes visibility in layers. It hides everything, reveals controls by the feature check
    ''' box and the preference flags, and then lets "show all" reveal everything. It also decides
    ''' whether Browse is offered.
    ''' </summary>
    Private Sub frmFwFR_MessageOfTheDayOptions_EnableControls()
        Dim blnAtLeastOneSelectionAvailable As Boolean = False
        ' Does nothing before loading completes, leaving the designer's visibility in place.
        If (blnInitialLoadComplete) Then
            gbxMOTD.Visible = False
            gbxSOTD.Visible = False
            gbxReligPref.Visible = False
            chkShowAllChoicesRegardless.Visible = False
            radSoftwareTip.Visible = False
            radFamousQuote.Visible = False
            radMyMessage.Visible = False
            radScripture.Visible = False
            radOT.Visible = False
            radNT.Visible = False
            radGospels.Visible = False
            radAnotherTestament.Visible = False
            radAncientScripture.Visible = False
            radModernScripture.Visible = False
            radJSStory.Visible = False
            radQuotesFromModernProphets.Visible = False
            cmdBrowse.Visible = False

            If chkActivateMessageOfTheDayFeature.Checked Then
                gbxMOTD.Visible = True
                gbxReligPref.Visible = True
                radSoftwareTip.Visible = True
                radFamousQuote.Visible = True
                radMyMessage.Visible = True
                chkShowAllChoicesRegardless.Visible = True
                ' Christian or Jewish preference adds the scripture message; the Latter-day Saint
                ' preference adds both scripture and modern prophets' quotes.
                If (mvarP_blnCHRReligPref) Or (mvarP_blnJEWReligPref) Then
                    radScripture.Visible = True
                    gbxSOTD.Visible = True
                End If
                If (mvarP_blnLDSReligPref) Then
                    radQuotesFromModernProphets.Visible = True
                    radScripture.Visible = True
                    gbxSOTD.Visible = True
                End If
            End If

            ' Sub-choices follow the preference. Jewish shows only the Old Testament. Christian
            ' shows the Old Testament, New Testament and Gospels. Latter-day Saint shows those
            ' three plus the remaining four.
            If gbxMOTD.Visible Then
                If radScripture.Checked Then
                    If mvarP_blnJEWReligPref Then radOT.Visible = True
                    If (mvarP_blnCHRReligPref) Or (mvarP_blnLDSReligPref) Then
                        radOT.Visible = True
                        radNT.Visible = True
                        radGospels.Visible = True
                    End If
                    If (mvarP_blnLDSReligPref) Then
                        radAnotherTestament.Visible = True
                        radAncientScripture.Visible = True
                        radModernScripture.Visible = True
                        radJSStory.Visible = True
                    End If
                End If
            End If

            ' "Show all" overrides the preference filtering, but only while the feature is active.
            ' Without it, the scripture group stays hidden unless the scripture message is chosen.
            If chkShowAllChoicesRegardless.Checked Then
                If chkActivateMessageOfTheDayFeature.Checked Then
                    gbxReligPref.Visible = True
                    gbxMOTD.Visible = True
                    radSoftwareTip.Visible = True
                    radFamousQuote.Visible = True
                    radMyMessage.Visible = True
                    radScripture.Visible = True
                    radQuotesFromModernProphets.Visible = True
                    gbxSOTD.Visible = True
                    radOT.Visible = True
                    radNT.Visible = True
                    radGospels.Visible = True
                    radAnotherTestament.Visible = True
                    radAncientScripture.Visible = True
                    radModernScripture.Visible = True
                    radJSStory.Visible = True
                End If
            Else
                If radScripture.Checked = False Then
                    gbxSOTD.Visible = False
                End If
            End If

            ' Applied last so that neither "show all" nor the preference layers can reveal a
            ' software tip when there is no package. In this form, Enabled on this radio is only
            ' ever set to False.
            If eFWSW = enuPelbeNoSoftwarePackage.fwswNone Then
                radSoftwareTip.Enabled = False
                radSoftwareTip.Visible = False
            End If

            ' Counts checked radios even if they are now hidden. Example: feature on, preference
            ' Other, radFamousQuote checked, not stand-alone gives a visible Browse button. With
            ' nothing checked, Browse stays hidden from the reset above.
            If radSoftwareTip.Checked Then blnAtLeastOneSelectionAvailable = True
            If radFamousQuote.Checked Then blnAtLeastOneSelectionAvailable = True
            If radMyMessage.Checked Then blnAtLeastOneSelectionAvailable = True
            If radScripture.Checked Then blnAtLeastOneSelectionAvailable = True
            If radQuotesFromModernProphets.Checked Then blnAtLeastOneSelectionAvailable = True
            If radOT.Checked Then blnAtLeastOneSelectionAvailable = True
            If radNT.Checked Then blnAtLeastOneSelectionAvailable = True
            If radGospels.Checked Then blnAtLeastOneSelectionAvailable = True
            If radAnotherTestament.Checked Then blnAtLeastOneSelectionAvailable = True
            If radAncientScripture.Checked Then blnAtLeastOneSelectionAvailable = True
            If radModernScripture.Checked Then blnAtLeastOneSelectionAvailable = True
            If radJSStory.Checked Then blnAtLeastOneSelectionAvailable = True

            If blnAtLeastOneSelectionAvailable Then
                If blnStandAloneMode Then
                    cmdBrowse.Visible = False
                Else
                    cmdBrowse.Visible = True
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates only when the dialog result is OK; cancelling or aborting skips validation and
    ''' leaves the public fields as they were loaded.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        Dim blnScriptureChosen As Boolean = False
        Dim blnMessageChosen As Boolean = False
        If Me.DialogResult = DialogResult.OK Then
            ' Choosing the scripture message without a sub-choice keeps the dialog open through
            ' e.Cancel; Exit Sub skips saving.
            If radScripture.Checked Then
                If radOT.Checked Then blnScriptureChosen = True
                If radNT.Checked Then blnScriptureChosen = True
                If radGospels.Checked Then blnScriptureChosen = True
                If radAnotherTestament.Checked Then blnScriptureChosen = True
                If radAncientScripture.Checked Then blnScriptureChosen = True
                If radModernScripture.Checked Then blnScriptureChosen = True
                If radJSStory.Checked Then blnScriptureChosen = True
                If blnScriptureChosen = False Then
                    MsgBox("Must Select Scripture")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' An active feature needs one message type; an inactive feature needs none and saves
            ' as motdNotActive.
            If chkActivateMessageOfTheDayFeature.Checked Then
                If radFamousQuote.Checked Then blnMessageChosen = True
                If radMyMessage.Checked Then blnMessageChosen = True
                If radScripture.Checked Then blnMessageChosen = True
                If radSoftwareTip.Checked Then blnMessageChosen = True
                If radQuotesFromModernProphets.Checked Then blnMessageChosen = True
                If blnMessageChosen = False Then
                    MsgBox("Must Select Message")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' The check boxes are committed before GetCurrentSelections writes eMOTD and eSOTD, so
            ' the caller sees a consistent set once OK closes the form.
            mvarP_blnActivateMessageOfTheDayFeature = chkActivateMessageOfTheDayFeature.Checked
            mvarP_blnShowAllChoicesRegardlessOfReligPref = chkShowAllChoicesRegardless.Checked
            Call GetCurrentSelections(eMOTD, eSOTD)
        End If
    End Sub

    ''' <summary>
    ''' The base call runs first so any HelpRequested subscriber can handle the request; the help
    ''' file topic opens only if none did.
    ''' </summary>
    Protected Overrides Sub OnHelpRequested(ByVal hevent As System.Windows.Forms.HelpEventArgs)
        MyBase.OnHelpRequested(hevent)
        If Not hevent.Handled Then
            Help.ShowHelp(Me, strCHM, HelpNavigator.Topic, strHelpSpec)
            hevent.Handled = True
        End If

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        Help.ShowHelp(Me, strCHM, HelpNavigator.Topic, strHelpSpec)
    End Sub
    ''' <summary>
    ''' Toggling the feature only changes visibility; the stored selections are untouched until OK.
    ''' </summary>
    Private Sub chkActivateMessageOfTheDayFeature_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkActivateMessageOfTheDayFeature.CheckedChanged
        If blnInitialLoadComplete Then Call frmFwFR_MessageOfTheDayOptions_EnableControls()
    End Sub

    ''' <summary>
    ''' Fires on both checking and unchecking. Checking scripture defaults the sub-choice to the Old
    ''' Testament. Under Other without "show all", it reverts to the software tip, and unchecking
    ''' radScripture re-enters this handler, which then only recomputes visibility.
    ''' </summary>
    Private Sub radScripture_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radScripture.CheckedChanged
        If blnInitialLoadComplete Then
            If radScripture.Checked Then
                radOT.Checked = True
                If chkShowAllChoicesRegardless.Checked = False Then
                    If radJew.Checked Then
                        If (radNT.Checked) Or (radGospels.Checked) Or (radAnotherTestament.Checked) Or (radAncientScripture.Checked) Or (radModernScripture.Checked) Or (radJSStory.Checked) Then
                            radOT.Checked = True
                        End If
                    End If
                    If radCHR.Checked Then
                        If (radAnotherTestament.Checked) Or (radAncientScripture.Checked) Or (radModernScripture.Checked) Or (radJSStory.Checked) Then
                            radNT.Checked = True
                        End If
                    End If
                    If radOth.Checked Then
                        radScripture.Checked = False
                        radSoftwareTip.Checked = True
                    End If
                End If
            End If
            Call frmFwFR_MessageOfTheDayOptions_EnableControls()
        End If
    End Sub
    Private Sub chkShowAllChoicesRegardless_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowAllChoicesRegardless.CheckedChanged
        If blnInitialLoadComplete Then Call frmFwFR_MessageOfTheDayOptions_EnableControls()
    End Sub
    ''' <summary>
    ''' Each preference handler acts only for the radio that became checked, ignoring the event from
    ''' the one being unchecked. It sets exactly one of the three flags, leaving all three False for
    ''' Other.
    ''' </summary>
    Private Sub radLDS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLDS.CheckedChanged
        If blnInitialLoadComplete Then
            If radLDS.Checked Then
                mvarP_blnCHRReligPref = False
                mvarP_blnJEWReligPref = False
                mvarP_blnLDSReligPref = True
                Call frmFwFR_MessageOfTheDayOptions_EnableControls()
            End If
        End If
    End Sub
    Private Sub radCHR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCHR.CheckedChanged
        If blnInitialLoadComplete Then
            If radCHR.Checked Then
                mvarP_blnCHRReligPref = True
                mvarP_blnJEWReligPref = False
                mvarP_blnLDSReligPref = False
                ' Moves a Latter-day Saint–only sub-choice to the New Testament so the selected
                ' radio remains one that EnableControls will show for a Christian preference.
                If radScripture.Checked Then
                    If chkShowAllChoicesRegardless.Checked = False Then
                        If (radAnotherTestament.Checked) Or (radAncientScripture.Checked) Or (radModernScripture.Checked) Or (radJSStory.Checked) Then
                            radNT.Checked = True
                        End If
                    End If
                End If
                Call frmFwFR_MessageOfTheDayOptions_EnableControls()
            End If
        End If
    End Sub
    Private Sub radJew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radJew.CheckedChanged
        If blnInitialLoadComplete Then
            If radJew.Checked Then
                mvarP_blnCHRReligPref = False
                mvarP_blnJEWReligPref = True
                mvarP_blnLDSReligPref = False
                ' Any sub-choice other than the Old Testament is moved to it, since that is the
                ' only one shown under the Jewish preference.
                If radScripture.Checked Then
                    If chkShowAllChoicesRegardless.Checked = False Then
                        If (radNT.Checked) Or (radGospels.Checked) Or (radAnotherTestament.Checked) Or (radAncientScripture.Checked) Or (radModernScripture.Checked) Or (radJSStory.Checked) Then
                            radOT.Checked = True
                        End If
                    End If
                End If
                Call frmFwFR_MessageOfTheDayOptions_EnableControls()
            End If
        End If
    End Sub
    Private Sub radOth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radOth.CheckedChanged
        If blnInitialLoadComplete Then
            If radOth.Checked Then
                mvarP_blnCHRReligPref = False
                mvarP_blnJEWReligPref = False
                mvarP_blnLDSReligPref = False
                ' Scripture is not offered under Other, so the choice falls back to the software
                ' tip, or to no choice when there is no software package to offer it.
                If radScripture.Checked Then
                    If chkShowAllChoicesRegardless.Checked = False Then
                        radScripture.Checked = False
                        If eFWSW <> enuPelbeNoSoftwarePackage.fwswNone Then radSoftwareTip.Checked = True
                    End If
                End If
                Call frmFwFR_MessageOfTheDayOptions_EnableControls()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each of these message handlers fires on both check and uncheck; they clear the scripture
    ''' sub-choices so that GetCurrentSelections never reports a scripture choice with a
    ''' non-scripture message.
    ''' </summary>
    Private Sub radSoftwareTip_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSoftwareTip.CheckedChanged
        If blnInitialLoadComplete Then
            Call TurnScriptureRADOff()
            Call frmFwFR_MessageOfTheDayOptions_EnableControls()
        End If
    End Sub
    Private Sub radFamousQuote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFamousQuote.CheckedChanged
        If blnInitialLoadComplete Then
            Call TurnScriptureRADOff()
            Call frmFwFR_MessageOfTheDayOptions_EnableControls()
        End If
    End Sub
    Private Sub radMyMessage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radMyMessage.CheckedChanged
        If blnInitialLoadComplete Then
            Call TurnScriptureRADOff()
            Call frmFwFR_MessageOfTheDayOptions_EnableControls()
        End If
    End Sub
    Private Sub radQuotesFromModernProphets_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radQuotesFromModernProphets.CheckedChanged
        If blnInitialLoadComplete Then
            Call TurnScriptureRADOff()
            Call frmFwFR_MessageOfTheDayOptions_EnableControls()
        End If
    End Sub

    ''' <summary>
    ''' Works from the live controls rather than the saved fields, so the user can browse before
    ''' pressing OK.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Dim eM As enuMessageOfTheDaySelection
        Dim eS As enuScriptureOfTheDaySelection
        Dim frm As QuaneNex_MessageOfTheDayBrowser
        Dim blnGoForSearch As Boolean

        eM = enuMessageOfTheDaySelection.motdNotActive
        eS = enuScriptureOfTheDaySelection.sotdNotSelected
        blnGoForSearch = True
        Call GetCurrentSelections(eM, eS)

        ' Stops when no message type is chosen, or when scripture lacks a sub-choice.
        If eM = enuMessageOfTheDaySelection.motdNotActive Then
            MsgBox("Nothing Selected")
            blnGoForSearch = False
        Else
            If eM = enuMessageOfTheDaySelection.motdScripture Then
                If eS = enuScriptureOfTheDaySelection.sotdNotSelected Then
                    MsgBox("Nothing Selected")
                    blnGoForSearch = False
                End If
            End If
        End If

        If blnGoForSearch Then
            frm = New QuaneNex_MessageOfTheDayBrowser
            frm.WindowState = FormWindowState.Normal
            frm.StartPosition = FormStartPosition.CenterScreen


            ' The browser receives the same object handles, package and selections, plus this
            ' form's help file with its own topic.
            frm.oHcs = oHcs
            frm.oHrs = oHrs
            frm.oHvb = oHvb
            frm.eFWSW = eFWSW
            frm.eMOTD = eM
            frm.eSOTD = eS

            ' Matching the literal unlocks the browser's copy, insert and delete options and puts
            ' it into update mode.
            If txtPassword.Text = "<update-password>" Then
                frm.chkCopyInsteadOfAdd.Visible = True
                frm.chkInsertInsteadOfAdd.Visible = True
                frm.chkDeleteInsteadOfAdd.Visible = True
                frm.lblCopyInsteadOfAdd.Visible = True
                frm.lblInsertInsteadOfAdd.Visible = True
                frm.lblDeleteInsteadOfAdd.Visible = True
                frm.blnUpdateMode = True
            End If

            frm.strCHM = strCHM
            frm.strHelpSpec = "/HTM/PelbeNo/HTM/Forms/Fw_MessageOfTheDayBrowser.htm"
            frm.ShowDialog()
            ' When the browser reports nothing found, the matching radio is disabled; this covers
            ' only the software tip and the scripture message.
            If frm.blnMOTDNotFound Then
                If eM = enuMessageOfTheDaySelection.motdSoftwareTip Then
                    radSoftwareTip.Enabled = False
                End If
                If eM = enuMessageOfTheDaySelection.motdScripture Then
                    radScripture.Enabled = False
                End If
            End If

            frm.Dispose()
            frm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Switches the text box border to single-line as visible feedback once the literal has been
    ''' entered.
    ''' </summary>
    Private Sub txtPassword_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.Validated
        If txtPassword.Text = "<update-password>" Then
            txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End If
    End Sub

    ''' <summary>
    ''' Records whether the literal was entered, so that LoadControls can pre-fill it the next time
    ''' the form is loaded.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If txtPassword.Text = "<update-password>" Then
            blnCandyRee1 = True
        Else
            blnCandyRee1 = False
        End If
    End Sub

    ''' <summary>
    ''' The purchase routine receives the vb object handles. A False result closes the form with
    ''' Abort, which OnClosing does not validate or save.
    ''' </summary>
    Private Sub btnBuyNow_Click(sender As Object, e As EventArgs) Handles btnBuyNow.Click
        Dim blnOkToContinue As Boolean

        blnOkToContinue = FwFSF_BuyNow(mvarP_oObjectHandles_vb)
        If blnOkToContinue = False Then
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
        End If


    End Sub


End Class
