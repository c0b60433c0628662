Imports System.IO

''' <summary>The browser's jobs, run from the program's start as a user would.</summary>
Public Class BrowserTests

    <Fact>
    Public Sub Browse_SkipsDeletedMessages_AndTheNextStartShowsTheNextMessage()
        ' Forms and message boxes are driven on a single-threaded-apartment thread, and any
        ' exception raised inside is rethrown to the test once the thread has joined.
        RunOnSta(Sub()
                     InNewFolder()
                     ' Record 1 is the header; A, B, the deleted "D:C" and D go to records 2 to 5
                     ' as days 1 to 4.
                     WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "A", "B", "D:C", "D")
                     Dim seen As New List(Of String)
                     RunMain(Sub(b)
                                 seen.Add(b.rtxMessage.Text)
                                 ' Starting on A: Next gives B, Next skips the deleted record and
                                 ' gives D, Prev goes back over it to B, First gives A and Last
                                 ' gives D.
                                 For Each btn In {b.cmdNext, b.cmdNext, b.cmdPrev, b.cmdFirst, b.cmdLast}
                                     btn.PerformClick()
                                     seen.Add(b.rtxMessage.Text)
                                 Next
                                 ' The hook is queued before the double-click so it is waiting
                                 ' when the day box opens; it types 2, and day 2 is B.
                                 Answer("OK", "2")
                                 DoubleClick(b.txtDay)
                                 seen.Add(b.rtxMessage.Text)
                             End Sub)
                     ' A second run of Main with one pass only reads what it opens on. The first
                     ' run ended on B, and the expected D is the next message after B that is not
                     ' deleted.
                     RunMain(Sub(b) seen.Add(b.rtxMessage.Text))

                     Assert.Equal({"A", "B", "D", "B", "A", "D", "B", "D"}, seen)
                     ' Said only records boxes answered through Answer, so this checks that the
                     ' day prompt was the one box raised and checks its wording.
                     Assert.Equal("Select Slide", Said.Single())
                 End Sub)
    End Sub

    <Fact>
    Public Sub Options_OkReopensTheBrowserOnTheNewlyChosenFile()
        RunOnSta(Sub()
                     InNewFolder()
                     WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "A quote")
                     Dim strTitle As String = Nothing
                     Dim strReference As String = Nothing
                     RunMain(Sub(b)
                                 ' The hook is set before Cancel so it is waiting when the options
                                 ' dialog comes up; it picks My Messages and confirms with OK.
                                 WhenShown(Of QuaneNex_MessageOfTheDayOptions)(Sub(o)
                                                                                 o.radMyMessage.Checked = True
                                                                                 o.cmdOk.PerformClick()
                                                                             End Sub)
                                 b.cmdCancel.PerformClick()
                             End Sub,
                             Sub(b)
                                 ' This second pass runs on the browser that Main shows again
                                 ' after the options OK, now on the My Messages file, which this
                                 ' fresh folder does not have yet.
                                 strTitle = b.lblMOTDSelection.Text
                                 strReference = b.txtReference.Text
                             End Sub)

                     Assert.StartsWith("My Messages", strTitle)
                     Assert.Equal("Empty Message File" & vbCrLf & "Click [Add]", strReference)
                     ' The choice is kept in the general info XML under Selections/MOTD; -1 is
                     ' only the default returned if the key were missing.
                     Assert.Equal(CInt(enuMessageOfTheDaySelection.motdMyMessages), New QuaneNex_XMLStorage().Retrieve(strFwMOTD_GenlInfoSpec, "Selections", "MOTD", -1))
                 End Sub)
    End Sub

    <Fact>
    Public Sub WindowClose_AfterAnOptionsPass_EndsTheProgramWithoutSavingTheEdit()
        RunOnSta(Sub()
                     InNewFolder()
                     Dim oXML As New QuaneNex_XMLStorage
                     ' The stored selection makes Main open the browser on My Messages first.
                     oXML.Store(strFwMOTD_GenlInfoSpec, "Selections", "MOTD", CInt(enuMessageOfTheDaySelection.motdMyMessages))
                     WriteMotdFile(enuMessageOfTheDaySelection.motdMyMessages, "Call mother")
                     RunMain(Sub(b)
                                 ' OK in the options dialog with nothing changed brings the
                                 ' browser back for the second pass.
                                 WhenShown(Of QuaneNex_MessageOfTheDayOptions)(Sub(o) o.cmdOk.PerformClick())
                                 b.cmdCancel.PerformClick()
                             End Sub,
                             Sub(b)
                                 ' The text is edited but not saved; closing the window must end
                                 ' Main rather than reopen the options, and the file must keep its
                                 ' old text.
                                 b.rtxMessage.Text = "Call father"
                                 b.Close()
                             End Sub)

                     ' Each entry reads "status:day:text", so "A:1:Call mother" is the untouched
                     ' first message.
                     Assert.Equal({"A:1:Call mother"}, ReadMotdFile(enuMessageOfTheDaySelection.motdMyMessages))
                 End Sub)
    End Sub

    <Fact>
    Public Sub MyMessages_AddTypeSave_IsKeptShownNextStartAndCopiedToSafeKeeping()
        RunOnSta(Sub()
                     InNewFolder()
                     Dim oXML As New QuaneNex_XMLStorage
                     oXML.Store(strFwMOTD_GenlInfoSpec, "Selections", "MOTD", CInt(enuMessageOfTheDaySelection.motdMyMessages))
                     Dim strShownNext As String = Nothing
                     RunMain(Sub(b)
                                 ' Answers the "Add New Message?" confirmation that cmdAdd raises.
                                 Answer("Yes")
                                 b.cmdAdd.PerformClick()
                                 b.rtxMessage.Text = "Call mother on Sunday"
                                 b.cmdSave.PerformClick()
                             End Sub)
                     ' A fresh run of Main reads back what the first run saved.
                     RunMain(Sub(b) strShownNext = b.rtxMessage.Text)

                     Assert.Equal("Add New Message?", Said.Single())
                     Assert.Equal({"A:1:Call mother on Sunday"}, ReadMotdFile(enuMessageOfTheDaySelection.motdMyMessages))
                     Assert.Equal("Call mother on Sunday", strShownNext)
                     ' Saving also writes a copy of this message file into the SafeKeeping folder.
                     Assert.True(File.Exists("C:\PelbeNo\Fw_MESSAGE_OfTheDay\SafeKeeping\MOTD03.Fw"))
                 End Sub)
    End Sub

    <Fact>
    Public Sub UpdateMode_FromThePassword_AddsInsertsDeletesAndUndeletes()
        RunOnSta(Sub()
                     InNewFolder()
                     WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "A", "B")
                     Dim strStatusAfterDelete As String = Nothing
                     RunMain(Sub(b)
                                 WhenShown(Of QuaneNex_MessageOfTheDayOptions)(Sub(o)
                                                                                 ' The update password plus OK reopens the browser in
                                                                                 ' update mode, where the insert and delete check
                                                                                 ' boxes are shown.
                                                                                 o.txtPassword.Text = "<update-password>"
                                                                                 o.cmdOk.PerformClick()
                                                                             End Sub)
                                 b.cmdCancel.PerformClick()
                             End Sub,
                             Sub(b)
                                 Assert.True(b.chkInsertInsteadOfAdd.Visible)
                                 Answer("Yes")
                                 ' A plain Add appends a message after B; in the final file it is
                                 ' "Msg3" at day 4, because the insert below shifts everything
                                 ' down one.
                                 b.cmdAdd.PerformClick()
                                 b.cmdFirst.PerformClick()
                                 ' With Insert checked, Add on the first record puts the new
                                 ' message ahead of it, so A and B become days 2 and 3.
                                 b.chkInsertInsteadOfAdd.Checked = True
                                 Answer("Yes")
                                 b.cmdAdd.PerformClick()
                                 b.chkInsertInsteadOfAdd.Checked = False
                                 ' With Delete checked, Add marks the current record deleted
                                 ' instead of adding, and txtStatus then shows "D".
                                 b.chkDeleteInsteadOfAdd.Checked = True
                                 Answer("Yes")
                                 b.cmdAdd.PerformClick()
                                 strStatusAfterDelete = b.txtStatus.Text
                                 ' Delete on a record that is already deleted undeletes it: the
                                 ' prompt reads "Delete Message?" both times, and the final file
                                 ' shows every record with status "A".
                                 b.chkDeleteInsteadOfAdd.Checked = True
                                 Answer("Yes")
                                 b.cmdAdd.PerformClick()
                             End Sub)

                     ' One confirmation for each cmdAdd click, in click order.
                     Assert.Equal({"Add New Message?", "Insert Message?", "Delete Message?", "Delete Message?"}, Said)
                     Assert.Equal("D", strStatusAfterDelete)
                     Assert.Equal({"A:1:Msg1 Inserted", "A:2:A", "A:3:B", "A:4:Msg3"}, ReadMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes))
                 End Sub)
    End Sub

    <Fact>
    Public Sub About_KeepsTheNewSplashTimeAndStyle_TestsTheSplash_AndOpensTheProducts()
        RunOnSta(Sub()
                     InNewFolder()
                     WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "A")
                     Dim strVersion As String = Nothing
                     Dim blnSplashShown As Boolean
                     Dim blnProductsLaidOut As Boolean
                     RunMain(Sub(b)
                                 ' About opens from cmdAbout below; this hook reads the version,
                                 ' sets the splash time to 7 and runs the splash test.
                                 WhenShown(Of frmFwMOTD_About)(
                                     Sub(a)
                                         strVersion = a.txtVersion.Text
                                         a.nudSplashTime.Value = 7
                                         Global.FwMOTD.FwMOTD.i16FwMOTD_SplashTime = 1
                                         a.btnTestSplashTime.PerformClick()
                                         ' Read straight after the test click, while the classic
                                         ' splash is still open.
                                         blnSplashShown = Application.OpenForms.OfType(Of frmFwMOTD_SplashClassic)().Any(Function(f) f.Visible)
                                         ' Queued from inside the first hook, this second About
                                         ' hook waits until the test splash has closed before it
                                         ' acts.
                                         WhenShown(Of frmFwMOTD_About)(
                                             Sub(a2)
                                                 WhenShown(Of QuaneNex_PelbeNoProducts)(Sub(p)
                                                                                          ' The Products window must place the FwFSF button 20
                                                                                          ' pixels to the right of the FwFS button.
                                                                                          blnProductsLaidOut = p.btnFwFSF.Left = p.btnFwFS.Left + p.btnFwFS.Width + 20
                                                                                          p.Close()
                                                                                      End Sub)
                                                 a2.cmdPelbeNo.PerformClick()
                                                 ' Turning off the classic splash and pressing OK
                                                 ' stores both settings; the checks below use
                                                 ' defaults 0 and True, so only stored values can
                                                 ' pass.
                                                 a2.chkUseClassicSplash.Checked = False
                                                 a2.btnOk.PerformClick()
                                             End Sub)
                                     End Sub)
                                 b.cmdAbout.PerformClick()
                             End Sub)

                     Assert.Contains("Version: 2017.8.1101, Release Date: 11AUG2017", strVersion)
                     Assert.True(blnSplashShown)
                     Assert.True(blnProductsLaidOut)
                     Assert.Equal(7, New QuaneNex_XMLStorage().Retrieve(strFwMOTD_GenlInfoSpec, "Splash", "Time", 0))
                     Assert.False(New QuaneNex_XMLStorage().Retrieve(strFwMOTD_GenlInfoSpec, "Splash", "Classic", True))
                 End Sub)
    End Sub

End Class
