''' <summary>
''' Shows a trial reminder with buy and trial-info buttons, and works out how many of the trial's 30
''' days are left. LoadText fills the labels and stores the day count in the shared main module, so
''' it must run before the form is shown for the labels to have content. A date that cannot be
''' parsed, or lies after the current time, leaves the count at 0 and sets the public exit flag. The
''' buy button takes its link from the registry, checking the machine-wide hive first and then the
''' current user's, with a built-in link as the last fallback. The trial-info button reads a text
''' file through the handles object, which must be supplied through oHvb first.
''' </summary>
Public Class QuaneNex_MessageOfTheDayBuyNow
    Const cstrFwFS_BuyNowText As String = "When ready, click the button below to acquire a non trial version of this program."
    Public blnMOTDApplicationExitFlag As Boolean
    Public strFwFS_BuyNowText As String = ""
    Private mvarP_oObjectHandles_vb As QuaneNex_ObjectHandles 'Contains References to all sub objects. Allows easy disposal of all objects.

    Private Sub QuaneNex_MessageOfTheDayBuyNow_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' With no argument the label gets the built-in buy text; an empty string passed here blanks
    ''' the label.
    ''' </summary>
    Sub LoadText(Optional ByVal txt As String = cstrFwFS_BuyNowText)
        lblBuyNow.Text = txt
        ' The count is written to the shared module before it is shown, so other code reading that
        ' field sees the value from this call.
        modQuaneNex_Shared_Main.intMOTD_TrialDaysRemaining = CalculateDaysRemaining()

        lblDaysRemaining.Text = "Days Remaining = " + CStr(modQuaneNex_Shared_Main.intMOTD_TrialDaysRemaining)
    End Sub
    Function CalculateDaysRemaining() As Integer
        ' The trial runs for 30 days from the purchase date.

        Dim intDays As Integer
        Dim lngYear As Integer
        Dim intMonth As Integer
        Dim intDay As Integer

        Dim strPurchaseDate As String
        ' An empty result falls back to the date kept in the shared main module.
        strPurchaseDate = FwMOTD_GetTrialPurchaseDate()
        If strPurchaseDate = "" Then strPurchaseDate = modQuaneNex_Shared_Main.strMOTD_PurchaseDate

        Try

            intDays = 0
            ' Fixed positions are assumed: characters 0–1 are the month, 3–4 the day, and
            ' everything from index 6 the year. Any other layout throws and is handled by the
            ' Catch.
            intMonth = Convert.ToInt16(strPurchaseDate.Substring(0).Remove(2))
            intDay = Convert.ToInt16(strPurchaseDate.Substring(3).Remove(2))
            lngYear = Convert.ToInt16(strPurchaseDate.Substring(6))

            Dim dtYearMth As DateTime = New DateTime(lngYear, intMonth, intDay)
            Dim dtTodayYearMth As DateTime = Now()
            If dtTodayYearMth >= dtYearMth Then 'Primary check to verify OK
                Dim tsInterval As TimeSpan = dtTodayYearMth.Subtract(dtYearMth)
                ' Only whole elapsed days count. After 12 days the result is 30 − 12 = 18; after
                ' 45 days it is −15, which the next line clamps to 0.
                intDays = 30 - tsInterval.Days
                If intDays < 0 Then intDays = 0
            Else
                MessageBox.Show("Problem with remaining days calcuation.  Program will close.")
                ' The flag is public and this form does not close itself, so the decision to exit
                ' lies outside this method; intDays is returned as 0.
                blnMOTDApplicationExitFlag = True
            End If
        Catch ex As Exception
            MessageBox.Show("Problem with remaining days calcuation.  Program will close.")
            blnMOTDApplicationExitFlag = True
        End Try

        Return intDays

    End Function
    '------------------------------------------------------------------------------------
    Function regGetBuyURL(ByVal publisher As String, _
                          ByVal appName As String, _
                          ByVal appVer As String) As String

        ' Read the buy link from the registry
        Dim rkApp As String = "\SOFTWARE\Digital River\SoftwarePassport\" _
                       + publisher + "\" + appName + "\" + appVer
        Const rkVal As String = "BuyURL"

        ' First check for a network install
        Dim buyURL As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE" + rkApp, rkVal, Nothing)
        ' Because the default passed is Nothing, a missing key and a missing value both give
        ' Nothing here, which is what triggers the current-user lookup.
        If buyURL Is Nothing Then
            ' Check for a local install
            buyURL = My.Computer.Registry.GetValue("HKEY_CURRENT_USER" + rkApp, rkVal, Nothing)
        End If
        Return buyURL
    End Function
    '---------------------------------------------Start Show Trial Limitations
    Private Sub btnTrialInfo_Click(sender As System.Object, e As System.EventArgs) Handles btnTrialInfo.Click
        'Uses generic message reader form

        Dim MSGform As New QuaneNex_MessageForm  'form to display text file in rich edit control
        MSGform.strWindowText = strFwMOTD_SoftwareProduct + " Information and Instructions"
        MSGform.oHvb = mvarP_oObjectHandles_vb
        MSGform.strTitleLines(1) = strFwMOTD_SoftwareProduct + " Information and Instructions"
        ' Builds a dash underline exactly as long as the first title line.
        MSGform.strTitleLines(2) = "-".PadRight(MSGform.strTitleLines(1).Length, "-"c)  'used only if not centered
        MSGform.strTitleLines(3) = " "
        ' The handles object must already be set through oHvb; if it is Nothing, this line fails
        ' before any dialog is created.
        MSGform.strMessage = mvarP_oObjectHandles_vb.GetObj(enuObjectHandle.ohFileMethods).LoadTXTFileFromDisk(strFwMOTD_TrialInfoSpec)
        ' An empty file result means no dialog is shown at all.
        If MSGform.strMessage.Length > 0 Then
            MSGform.ShowDialog()
        End If
        MSGform = Nothing  ' remove the reference to the form
    End Sub
    '------------------------------------------------End Show Trial Limitations
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub btnBuyNow_Click(sender As System.Object, e As System.EventArgs) Handles btnBuyNow.Click
        Dim publisher As String = "PelbeNo, Computer Software for the Family"
        Dim appNme As String = "FAMILY MESSAGE OF THE DAY"
        Const appVer As String = "0"
        Dim buyURL As String = regGetBuyURL(publisher,
                                            appNme,
                                            appVer)
        If buyURL Is Nothing Then
            ' Used only when neither registry hive holds a value.
            buyURL = "http://www.regnow.com/softsell/nph-softsell.cgi?ss_short_order=true&items=4335-5"
        End If
        ' The link is handed to the shell, which opens it in the default handler for that kind of
        ' address.
        System.Diagnostics.Process.Start(buyURL)
    End Sub
    ''' <summary>
    ''' Shares one handles object with this form; the trial-info dialog receives the same reference.
    ''' </summary>
    Public Property oHvb() As QuaneNex_ObjectHandles
        '^Added by code object. Allows reference to this class from outside the class.
        Get
            Return mvarP_oObjectHandles_vb
        End Get
        Set(ByVal Value As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles_vb = Value
        End Set
    End Property
End Class
