Imports System.Drawing.Printing
Imports System.IO

Public Class PrintTests

    ''' <summary>Pages a preview of the document the dialog holds, as the preview control does.</summary>
    Private Shared Function CountPages(d As PrintPreviewDialog) As Integer
        ' A PreviewPrintController renders each page to an image instead of a printer, and
        ' GetPreviewPageInfo returns one entry per page, so the array length is the page count.
        ' Putting a fresh controller on the document makes the count come from this run alone.
        Dim controller As New PreviewPrintController
        d.Document.PrintController = controller
        d.Document.Print()
        Return controller.GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub BrowserPrint_BuildsTheLiveMessages_AndPreviewPagesThemOut()
        RunOnSta(Sub()
                     InNewFolder()
                     ' Four records with the second marked by the 'D:' prefix; the assertions
                     ' expect the other three in the message text, all on one page.
                     WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "First quote", "D:Deleted quote", "Third quote", "Fourth quote")
                     Dim strText As String = Nothing
                     Dim i16Pages As Integer = 0
                     RunMain(
                         Sub(b)
                             ' Each form's handler is set up before the click that opens that
                             ' form: the message form's handler before cmdPrint, the preview's
                             ' handler before cmdPreview.
                             WhenShown(Of QuaneNex_MessageForm)(
                                 Sub(m)
                                     strText = m.txtMessage.Text
                                     WhenShown(Of PrintPreviewDialog)(
                                         Sub(d)
                                             i16Pages = CountPages(d)
                                             AnswerPrintDialog(False)
                                             d.Close()
                                         End Sub)
                                     m.cmdPreview.PerformClick()
                                     m.cmdOk.PerformClick()
                                 End Sub)
                             b.cmdPrint.PerformClick()
                         End Sub)

                     Assert.Contains("First quote", strText)
                     Assert.Contains("Fourth quote", strText)
                     Assert.DoesNotContain("Deleted quote", strText)
                     Assert.Equal(1, i16Pages)
                 End Sub)
    End Sub

    ''' <summary>The message form as the browser opens it, over n numbered lines.</summary>
    Private Shared Function NewMessageForm(i16Lines As Integer) As QuaneNex_MessageForm
        Dim oHvb As New QuaneNex_ObjectHandles
        oHvb.GetObj(EvteVan.QuaneNex.enuObjectHandle.ohPrintingMethods).oHcs = New EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
        Dim m As New QuaneNex_MessageForm
        m.oHvb = oHvb
        ' Title lines are filled from index 1 and index 0 is left alone, matching PrintPageTitle,
        ' which the last test shows skips element 0.
        m.strTitleLines(1) = "MOTD02"
        m.strTitleLines(2) = "------"
        ' Lines are joined with vbCrLf: 10 lines stay on one page, while 100 lines run onto a
        ' second in the preview test.
        m.strMessage = String.Join(vbCrLf, Enumerable.Range(1, i16Lines).Select(Function(i) "Line " & i))
        m.Show()
        Return m
    End Function

    <Fact>
    Public Sub Preview_TextLongerThanOnePage_GoesOnToASecondPage()
        RunOnSta(Sub()
                     Dim m = NewMessageForm(100)
                     Dim i16Pages As Integer = 0
                     WhenShown(Of PrintPreviewDialog)(Sub(d)
                                                          i16Pages = CountPages(d)
                                                          AnswerPrintDialog(False)
                                                          d.Close()
                                                      End Sub)
                     m.cmdPreview.PerformClick()
                     m.Close()
                     ' 100 lines give exactly two pages, so any change to how many lines fit a
                     ' page moves this count.
                     Assert.Equal(2, i16Pages)
                 End Sub)
    End Sub

    ''' <summary>Runs print, then waits up to 30 seconds for the PDF printer to write a new file to ~/PDF.</summary>
    Private Shared Function PrintsAPdf(print As Action) As Boolean
        Dim dir As New DirectoryInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF"))
        ' Counting PDFs before printing lets a folder that already holds files still pass; only a
        ' rise counts as success, and a missing folder counts as zero.
        Dim i16Before As Integer = If(dir.Exists, dir.GetFiles("*.pdf").Length, 0)
        print()
        Dim dtEnd = Now.AddSeconds(30)
        ' Polls every 200 ms for up to 30 seconds. dir.Refresh is needed because DirectoryInfo
        ' caches Exists, so a folder the printer creates after the first check would otherwise
        ' never be seen.
        Do Until (dir.Exists AndAlso dir.GetFiles("*.pdf").Length > i16Before) OrElse Now > dtEnd
            Threading.Thread.Sleep(200)
            dir.Refresh()
        Loop
        ' Checked again after the loop, so a file that lands at the deadline still counts and a
        ' timeout returns False.
        Return dir.Exists AndAlso dir.GetFiles("*.pdf").Length > i16Before
    End Function

    <Fact>
    Public Sub PrintButton_PrintsTheMessageToThePrinter()
        RunOnSta(Sub()
                     Assert.True(PrintsAPdf(Sub()
                                                Dim m = NewMessageForm(100)
                                                AnswerPrintDialog(True)
                                                m.cmdPrint.PerformClick()
                                                m.Close()
                                            End Sub))
                 End Sub)
    End Sub

    <Fact>
    Public Sub PrintAfterPreview_SendsTheMessageToThePrinter()
        RunOnSta(Sub()
                     Assert.True(PrintsAPdf(Sub()
                                                Dim m = NewMessageForm(10)
                                                WhenShown(Of PrintPreviewDialog)(Sub(d)
                                                                                     ' Drawn, the preview has put its own controller on the document.
                                                                                     d.PrintPreviewControl.Refresh()
                                                                                     AnswerPrintDialog(True)
                                                                                     d.Close()
                                                                                 End Sub)
                                                m.cmdPreview.PerformClick()
                                                m.Close()
                                            End Sub))
                 End Sub)
    End Sub

    <Fact>
    Public Sub PrintingMethods_TitleStartsAtIndexOne_FooterNumbersThePageAndSaysMore()
        ' An 850 by 1100 bitmap with a margin rectangle at (50,40) sized 790 by 995 gives the
        ' print methods a page to lay out on without a printer.
        Using bmp As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(bmp)
            Dim ev As New PrintPageEventArgs(g, New Rectangle(50, 40, 790, 995), New Rectangle(0, 0, 850, 1100), New PageSettings)
            Dim pm As New QuaneNex_PrintingMethods
            pm.P_oPrintFont = New Font("Courier New", 10)
            Dim i16Line As Short = 0
            Dim strFooter() As String = {"override2", "", ""}

            ' Element 0 of the title array is skipped: 'MOTD02' and '------' are printed, so the
            ' line counter goes from 0 to 2.
            Assert.True(pm.PrintPageTitle({"not printed", "MOTD02", "------"}, i16Line, ev, True))
            Assert.Equal(2S, i16Line)
            ' strFooter(0) holds an override and the other two start empty; the page text is
            ' written into strFooter(2), with ' more ...' only when the last argument is True.
            pm.PrintPageFooter(strFooter, i16Line, ev, 3S, True)
            Assert.EndsWith("Page: 3 more ...", strFooter(2))
            pm.PrintPageFooter(strFooter, i16Line, ev, 4S, False)
            Assert.EndsWith("Page: 4", strFooter(2))
            ' After the two footers the counter has moved from 2 to 6, four lines in all.
            Assert.Equal(6S, i16Line)
        End Using
    End Sub

End Class
