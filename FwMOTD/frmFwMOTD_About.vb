Imports EvteVan.QuaneNex.modQuaneNex_Shared_Main
Public Class frmFwMOTD_About

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Private Sub frmFwMOTD_About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strTrialModeMsg As String = ""

        If (FwMOTD_TrialFlag = True) Then
            strTrialModeMsg = "                                                            (Days Remaining = " & intMOTD_TrialDaysRemaining.ToString & ")"
        End If

        txtVersion.Text = "Program Acronym: " & strFwMOTD_VersionName & vbNewLine & _
        "Version: " & strFwMOTD_VersionYear & "." & strFwMOTD_VersionMajor & "." & strFwMOTD_VersionMinor & ", Release Date: " & strFwMOTD_ReleaseDate & vbNewLine & _
        strFwMOTD_Copyright & " " & strFwMOTD_ReportCopyright & vbNewLine & _
        "Author: " & strFwMOTD_ProgramAuthor

        lblFw.Text = Fw_strSoftwareCompany & ", " & Fw_strSoftwareCompany2
        lblFwMOTD.Text = strFwMOTD_SoftwareProduct & vbNewLine & strFwMOTD_SoftwareProduct2


        If (blnFwMOTD_ClassicSplash = True) Then
            chkUseClassicSplash.Checked = True
        End If

        ' Setting a NumericUpDown value outside its Minimum to Maximum range throws, so the stored
        ' splash time must stay within the spinner's limits.
        nudSplashTime.Value = i16FwMOTD_SplashTime
    End Sub

    Private Sub cmdPelbeNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPelbeNo.Click
        Dim frmEvteVan_PelbeNoProds As New EvteVan.QuaneNex.QuaneNex_PelbeNoProducts

        ' TopMost is turned off so the products dialog can show above this one, then turned back
        ' on once it closes.
        Me.TopMost = False
        frmEvteVan_PelbeNoProds.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frmEvteVan_PelbeNoProds.Dispose()
        Me.TopMost = True
    End Sub

    Private Sub btnTestSplashTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestSplashTime.Click
        ' The choices go into the shared settings before ShowSplash runs, so the test splash reads
        ' them.
        i16FwMOTD_SplashTime = nudSplashTime.Value

        If (chkUseClassicSplash.Checked = True) Then
            blnFwMOTD_ClassicSplash = True
        Else
            blnFwMOTD_ClassicSplash = False
        End If

        ShowSplash(True)
    End Sub

    ''' <summary>
    ''' Only an OK close stores the spinner value and the classic splash choice; any other close
    ''' keeps the earlier ones.
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If (Me.DialogResult = Windows.Forms.DialogResult.OK) Then
            i16FwMOTD_SplashTime = nudSplashTime.Value
            blnFwMOTD_ClassicSplash = chkUseClassicSplash.Checked
        End If
    End Sub
End Class
