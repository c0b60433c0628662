Imports System.IO

''' <summary>The rules the browser's jobs rest on: the file's records, navigation, references, options.</summary>
Public Class RuleTests

    <Fact>
    Public Sub MessageFile_FixedRecordsArePaddedCutAndCounted_AndKeepTheirCharacters()
        RunOnSta(Sub()
                     InNewFolder()
                     ' Two messages, one of two characters and one of 2300 'x' characters, so one
                     ' record is padded and the other is cut.
                     Dim strSpec = WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "Hi", New String("x"c, 2300))
                     Dim abyt = File.ReadAllBytes(strSpec)
                     Dim io As New clsQuaneNex_MessageOfTheDayFileIO With {.P_strFileSpec = strSpec}

                     ' Three records of 3000 bytes each make 9000 bytes: lngHighMOTDRecord reports
                     ' 3, the second record starts at byte 3000, and 'Hi' sits 176 bytes into it
                     ' followed by spaces.
                     Assert.Equal(9000, abyt.Length)
                     Assert.Equal("MA  1  ", Text.Encoding.ASCII.GetString(abyt, 3000, 7))
                     Assert.Equal("Hi  ", Text.Encoding.ASCII.GetString(abyt, 3176, 4))
                     Assert.Equal(3L, io.lngHighMOTDRecord())
                     ' The file is opened before any ReadMOTDRecord and closed before
                     ' WriteMotdFile writes the next file.
                     io.OpenMOTDFile()
                     Assert.True(io.ReadMOTDRecord(3))
                     ' The 2300-character message comes back as 2224 characters, so text past that
                     ' length is dropped when the record is written.
                     Assert.Equal(2224, io.strMessageText.Length)
                     ' Record numbers are checked at both ends: 4 is past the highest record and 0
                     ' is below the first, and both return False.
                     Assert.False(io.ReadMOTDRecord(4))
                     Assert.False(io.ReadMOTDRecord(0))
                     io.CloseMOTDFile()
                     ' The curly apostrophe, em dash and accented letter must survive the write
                     ' and read, so message text is not limited to ASCII.
                     WriteMotdFile(enuMessageOfTheDaySelection.motdMyMessages, "It’s — café")
                     Assert.Equal({"A:1:It’s — café"}, ReadMotdFile(enuMessageOfTheDaySelection.motdMyMessages))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Browse_DeletedAtEitherEnd_TurnsBackToTheLiveMessage_AndAllDeletedStays()
        RunOnSta(Sub()
                     InNewFolder()
                     WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "D:A", "B", "D:C")
                     Dim b = ShowBrowser(enuMessageOfTheDaySelection.motdFamousQuotes)
                     Dim seen As New List(Of String)
                     ' Only 'B' is live, so each button first meets a deleted record at one end
                     ' ('D:A' or 'D:C') and turns back to B; the second Next from B does the same.
                     For Each btn In {b.cmdNext, b.cmdNext, b.cmdPrev, b.cmdFirst, b.cmdLast}
                         btn.PerformClick()
                         seen.Add(b.rtxMessage.Text)
                     Next
                     b.Close()
                     Assert.Equal({"B", "B", "B", "B", "B"}, seen)

                     ' With every message deleted the searches give up and the position stays.
                     WriteMotdFile(enuMessageOfTheDaySelection.motdModernDayProphetQuotes, "D:X", "D:Y")
                     b = ShowBrowser(enuMessageOfTheDaySelection.motdModernDayProphetQuotes)
                     seen.Clear()
                     For Each btn In {b.cmdNext, b.cmdFirst, b.cmdLast}
                         btn.PerformClick()
                         seen.Add(b.rtxMessage.Text)
                     Next
                     b.Close()
                     ' The text left showing is the first record as written, prefix included.
                     Assert.Equal({"D:X", "D:X", "D:X"}, seen)
                 End Sub)
    End Sub

    <Fact>
    Public Sub OptionsBrowse_SelectionWithoutAFile_SaysSoAndClosesWithoutWriting()
        RunOnSta(Sub()
                     InNewFolder()
                     Dim o As New QuaneNex_MessageOfTheDayOptions With {.oHcs = New EvteVan.EvteVanCS.EvteVanCS_ObjectHandles, .oHrs = New EvteVan.EvteVanRS.EvteVanRS_ObjectHandles, .oHvb = New QuaneNex_ObjectHandles}
                     o.eMOTD = enuMessageOfTheDaySelection.motdFamousQuotes
                     o.P_blnActivateMessageOfTheDayFeature = True
                     o.Show()
                     ' Software tip is chosen while the new folder holds no file for it, so
                     ' cmdBrowse has nothing to open.
                     o.radSoftwareTip.Checked = True
                     Answer("OK")
                     o.cmdBrowse.PerformClick()

                     ' The notice names the selection by its numeric enum value, not its name.
                     Assert.Equal({"MOTD Selection '" & CInt(enuMessageOfTheDaySelection.motdSoftwareTip) & "' Not Found"}, Said)
                     Assert.False(o.radSoftwareTip.Enabled)
                     o.Close()
                 End Sub)
    End Sub

    ''' <summary>Adds a message in update mode and saves its text, which clears the typing prompt.</summary>
    Private Shared Sub AddMessage(b As QuaneNex_MessageOfTheDayBrowser)
        ' The 'Yes' answer is queued before cmdAdd because adding asks a question first.
        Answer("Yes")
        b.cmdAdd.PerformClick()
        b.rtxMessage.Text = "For God so loved the world"
        b.cmdSave.PerformClick()
    End Sub

    <Fact>
    Public Sub Reference_ScriptureAndQuoteForms_AndTheExpandedView()
        RunOnSta(Sub()
                     InNewFolder()
                     Dim b = ShowBrowser(enuMessageOfTheDaySelection.motdScripture, enuScriptureOfTheDaySelection.sotdNewTestament, True)
                     AddMessage(b)
                     ' The reference fields are filled after the text is saved, then saved again;
                     ' the reference reads main book, sub book, then chapter:start-end verse,
                     ' giving 'Bible, John 3:16-17'.
                     b.txtMainBookName.Text = "Bible"
                     b.txtSubBookName.Text = "John"
                     b.txtStartingChapterNumber.Text = "3"
                     b.txtStartingVerserNumber.Text = "16"
                     b.txtEndingVerserNumber.Text = "17"
                     b.cmdSave.PerformClick()
                     Dim strScripture = b.txtReference.Text
                     b.Close()

                     b = ShowBrowser(enuMessageOfTheDaySelection.motdFamousQuotes, blnUpdateMode:=True)
                     AddMessage(b)
                     ' Quote form: author first and last name, 'Page' with the page number, then
                     ' the year, joined by ', ' into 'Mark Twain, Page 12, 1897'.
                     b.txtMainBookAuthorFirstName.Text = "Mark"
                     b.txtMainBookAuthorLastName.Text = "Twain"
                     b.txtRefPageNumber.Text = "12"
                     b.txtDateYear1.Text = "1897"
                     b.cmdSave.PerformClick()
                     Dim strQuote = b.txtReference.Text
                     Dim i16Top = b.rtxMessage.Top
                     ' Checked, chkTest moves the message box up and hides the reference fields;
                     ' unchecked, both go back to where they were.
                     b.chkTest.Checked = True
                     Dim blnExpanded = b.rtxMessage.Top < i16Top AndAlso Not b.txtMainBookName.Visible
                     b.chkTest.Checked = False
                     Dim blnRestored = b.rtxMessage.Top = i16Top AndAlso b.txtMainBookName.Visible
                     b.Close()

                     Assert.Equal("Bible, John 3:16-17", strScripture)
                     Assert.Equal("Mark Twain, Page 12, 1897", strQuote)
                     Assert.True(blnExpanded)
                     Assert.True(blnRestored)
                 End Sub)
    End Sub

    <Fact>
    Public Sub CloseWithEdits_AsksExitWithoutSaving_AndNoKeepsTheBrowserOpen()
        RunOnSta(Sub()
                     InNewFolder()
                     WriteMotdFile(enuMessageOfTheDaySelection.motdMyMessages, "Mine")
                     Dim b = ShowBrowser(enuMessageOfTheDaySelection.motdMyMessages)
                     ' Stand-alone mode with changed text and a Cancel result makes Close ask
                     ' 'Exit Without Saving?'.
                     b.blnStandAloneMode = True
                     b.rtxMessage.Text = "Changed"
                     b.DialogResult = DialogResult.Cancel
                     ' No cancels the close, so the form is still visible; Yes on the second try
                     ' closes it without writing, leaving 'Mine' in the file.
                     Answer("No")
                     b.Close()
                     Dim blnStillOpen = b.Visible
                     b.DialogResult = DialogResult.Cancel
                     Answer("Yes")
                     b.Close()

                     Assert.Equal({"Exit Without Saving?", "Exit Without Saving?"}, Said)
                     Assert.True(blnStillOpen)
                     Assert.Equal({"A:1:Mine"}, ReadMotdFile(enuMessageOfTheDaySelection.motdMyMessages))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Insert_ThenCloseWithoutEdits_KeepsTheInsertedMessage()
        RunOnSta(Sub()
                     InNewFolder()
                     WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "A", "B")
                     Dim b = ShowBrowser(enuMessageOfTheDaySelection.motdFamousQuotes, blnUpdateMode:=True)
                     b.cmdFirst.PerformClick()
                     ' With insert checked after moving to the first record, the new message goes
                     ' in front of it: 'Msg1 Inserted' becomes record 1 and A and B move to 2 and
                     ' 3.
                     b.chkInsertInsteadOfAdd.Checked = True
                     Answer("Yes")
                     b.cmdAdd.PerformClick()
                     b.DialogResult = DialogResult.Cancel
                     b.Close()

                     Assert.Equal({"A:1:Msg1 Inserted", "A:2:A", "A:3:B"}, ReadMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Options_ReligiousPreferenceDecidesTheChoices_AndOkValidates()
        RunOnSta(Sub()
                     InNewFolder()
                     Dim o As New QuaneNex_MessageOfTheDayOptions
                     o.oHrs = New EvteVan.EvteVanRS.EvteVanRS_ObjectHandles
                     o.eMOTD = enuMessageOfTheDaySelection.motdFamousQuotes
                     o.P_blnActivateMessageOfTheDayFeature = True
                     o.Show()
                     ' Before any preference is clicked scripture is hidden; Christian shows it
                     ' but not modern prophets, and LDS shows both.
                     Dim blnScriptureUnderOther = o.radScripture.Visible
                     o.radCHR.Checked = True
                     Dim blnScriptureUnderChristian = o.radScripture.Visible
                     Dim blnProphetsUnderChristian = o.radQuotesFromModernProphets.Visible
                     o.radLDS.Checked = True
                     Dim blnProphetsUnderLDS = o.radQuotesFromModernProphets.Visible
                     o.radScripture.Checked = True
                     ' Scripture chosen with no testament checked makes OK say 'Must Select
                     ' Scripture' and keep the form open; with no message chosen it says 'Must
                     ' Select Message'.
                     o.radOT.Checked = False
                     o.DialogResult = DialogResult.OK
                     Answer("OK")
                     o.Close()
                     Dim blnOpenAfterNoScripture = o.Visible
                     o.radScripture.Checked = False
                     o.DialogResult = DialogResult.OK
                     Answer("OK")
                     o.Close()
                     Dim blnOpenAfterNoMessage = o.Visible
                     o.radCHR.Checked = True
                     o.radScripture.Checked = True
                     ' Switching back to Other while scripture is selected must not move the
                     ' choice onto radSoftwareTip.
                     o.radOth.Checked = True
                     Dim blnHiddenTipChosen = o.radSoftwareTip.Checked
                     o.radMyMessage.Checked = True
                     ' With a valid message chosen, OK closes with no notice and eMOTD takes that
                     ' selection.
                     o.DialogResult = DialogResult.OK
                     o.Close()

                     Assert.False(blnScriptureUnderOther)
                     Assert.True(blnScriptureUnderChristian)
                     Assert.False(blnProphetsUnderChristian)
                     Assert.True(blnProphetsUnderLDS)
                     Assert.Equal({"Must Select Scripture", "Must Select Message"}, Said)
                     Assert.True(blnOpenAfterNoScripture AndAlso blnOpenAfterNoMessage)
                     Assert.False(blnHiddenTipChosen)
                     Assert.Equal(enuMessageOfTheDaySelection.motdMyMessages, o.eMOTD)
                 End Sub)
    End Sub

End Class
