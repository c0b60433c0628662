Imports System.IO

''' <summary>The browser's jobs, run from the program's start as a user would.</summary>
Public Class BrowserTests

    <Fact>
    Public Sub Browse_SkipsDeletedMessages_AndTheNextStartShowsTheNextMessage()
        RunOnSta(Sub()
                     InNewFolder()
                     WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "A", "B", "D:C", "D")
                     Dim seen As New List(Of String)
                     RunMain(Sub(b)
                                 seen.Add(b.rtxMessage.Text)
                                 For Each btn In {b.cmdNext, b.cmdNext, b.cmdPrev, b.cmdFirst, b.cmdLast}
                                     btn.PerformClick()
                                     seen.Add(b.rtxMessage.Text)
                                 Next
                                 Answer("OK", "2")
                                 DoubleClick(b.txtDay)
                                 seen.Add(b.rtxMessage.Text)
                             End Sub)
                     RunMain(Sub(b) seen.Add(b.rtxMessage.Text))

                     Assert.Equal({"A", "B", "D", "B", "A", "D", "B", "D"}, seen)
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
                                 WhenShown(Of QuaneNex_MessageOfTheDayOptions)(Sub(o)
                                                                                 o.radMyMessage.Checked = True
                                                                                 o.cmdOk.PerformClick()
                                                                             End Sub)
                                 b.cmdCancel.PerformClick()
                             End Sub,
                             Sub(b)
                                 strTitle = b.lblMOTDSelection.Text
                                 strReference = b.txtReference.Text
                             End Sub)

                     Assert.StartsWith("My Messages", strTitle)
                     Assert.Equal("Empty Message File" & vbCrLf & "Click [Add]", strReference)
                     Assert.Equal(CInt(enuMessageOfTheDaySelection.motdMyMessages), New QuaneNex_XMLStorage().Retrieve(strFwMOTD_GenlInfoSpec, "Selections", "MOTD", -1))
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
                                 Answer("Yes")
                                 b.cmdAdd.PerformClick()
                                 b.rtxMessage.Text = "Call mother on Sunday"
                                 b.cmdSave.PerformClick()
                             End Sub)
                     RunMain(Sub(b) strShownNext = b.rtxMessage.Text)

                     Assert.Equal("Add New Message?", Said.Single())
                     Assert.Equal({"A:Call mother on Sunday"}, ReadMotdFile(enuMessageOfTheDaySelection.motdMyMessages))
                     Assert.Equal("Call mother on Sunday", strShownNext)
                     Assert.True(File.Exists("C:\PelbeNo\Fw_MESSAGE_OfTheDay\SafeKeeping\MOTD03.Fw"))
                 End Sub)
    End Sub

End Class
