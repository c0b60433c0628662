Imports System.Collections
Imports System.IO
Imports EvteVan.EvteVanCS
Imports EvteVan.EvteVanRS
Imports QNHandle = EvteVan.QuaneNex.enuObjectHandle

''' <summary>The libraries' public calls, made the way a PelbeNo program makes them.</summary>
Public Class LibraryTests

    <Fact>
    Public Sub XMLStorage_StoresTypedValues_RetrievesOrStoresDefaults_DeletesTheFile_AndRefusesABrokenOne()
        InNewFolder()
        ' The storage object is taken from the handle registry, as a program would get it.
        Dim oXML = NewHandles().GetObj(QNHandle.ohXMLStorage)
        ' The spec has no extension and the file used is strSpec & ".XML"; the Cfg folder is not
        ' created first, so Store must make it.
        Dim strSpec = Path.Combine("Cfg", "PC01")

        ' Store returns True on success. The default given to Retrieve also sets the type
        ' returned: 0 gives back the Integer 2, and 0.0 gives back the Double 1.25.
        Assert.True(oXML.Store(strSpec, "Screen", "Count", 2))
        oXML.Store(strSpec, "Screen", "Scale", 1.25)
        Assert.Equal(2, oXML.Retrieve(strSpec, "Screen", "Count", 0))
        Assert.Equal(1.25, oXML.Retrieve(strSpec, "Screen", "Scale", 0.0))
        ' A missing key returns its default and writes it into the file, with the value's type
        ' name as an attribute.
        Assert.Equal("blue", oXML.Retrieve(strSpec, "Screen", "Color", "blue"))
        Assert.Contains("<Color Type=""System.String"">blue</Color>", File.ReadAllText(strSpec & ".XML"))
        oXML.Store(strSpec, "Screen", "Code", "ab".ToCharArray())
        ' A Char array round-trips, and comes back as Char() even though the default given is a
        ' String.
        Assert.Equal("ab".ToCharArray(), CType(oXML.Retrieve(strSpec, "Screen", "Code", ""), Char()))
        ' This is the DeleteFile of QuaneNex_XMLStorage; it returns True once the file is gone.
        Assert.True(oXML.DeleteFile(strSpec & ".XML"))
        Assert.False(File.Exists(strSpec & ".XML"))

        ' A file that does not parse is reported and left alone.
        File.WriteAllText(strSpec & ".XML", "<PC01><Screen>")
        ' The unclosed XML makes Store show an error box, answered with OK, and return False
        ' without rewriting the file.
        RunOnSta(Sub()
                     Answer("OK")
                     Assert.False(oXML.Store(strSpec, "Screen", "Count", 3))
                 End Sub)
        Assert.Equal("<PC01><Screen>", File.ReadAllText(strSpec & ".XML"))
    End Sub

    <Fact>
    Public Sub XMLStorage_AKeyBelongsToItsSection()
        InNewFolder()
        Dim oXML As New QuaneNex_XMLStorage
        ' Here the spec already ends in .XML, and the document's root element is named after the
        ' base name, Sections.
        Dim strSpec = Path.Combine("Cfg", "Sections.XML")
        oXML.Store(strSpec, "A", "Date", "a")
        oXML.Store(strSpec, "B", "Date", "b")
        oXML.Store(strSpec, "A", "Other", 5)

        ' The same key "Date" in sections A and B keeps separate values.
        Assert.Equal("b", oXML.Retrieve(strSpec, "B", "Date", ""))
        Assert.Equal("a", oXML.Retrieve(strSpec, "A", "Date", ""))
        Dim doc As New Xml.XmlDocument
        doc.Load(Path.GetFullPath(strSpec))
        Assert.NotNull(doc.SelectSingleNode("/Sections/A/Other"))
        ' Other was stored in A only, so it must not appear under B.
        Assert.Null(doc.SelectSingleNode("/Sections/B/Other"))
    End Sub

    <Fact>
    Public Sub FileMethods_SaveLoadInfoFindAndDeleteByExtension()
        RunOnSta(Sub()
                     InNewFolder()
                     Dim oHvb = NewHandles()
                     Dim oFM = oHvb.GetObj(QNHandle.ohFileMethods)
                     ' The file methods reach the progress bar set below through this registry.
                     oFM.oHvb = oHvb
                     Directory.CreateDirectory(Path.Combine("docs", "sub"))
                     Dim strNote = Path.Combine("docs", "note.txt")

                     ' A new file is written and True returned. A second save to the same path
                     ' asks whether to overwrite; No keeps the old text and returns False.
                     Assert.True(oFM.SaveTXTFileToDisk(strNote, "one" & vbCrLf & "two"))
                     Answer("No")
                     Assert.False(oFM.SaveTXTFileToDisk(strNote, "three"))
                     Assert.Equal("one" & vbCrLf & "two", oFM.LoadTXTFileFromDisk(strNote))
                     ' "one" + CRLF + "two" is 3 + 2 + 3 = 8 bytes.
                     Assert.Equal(8L, oFM.GetFileSize(strNote))
                     ' The date comes back as two digits, two digits and a four-digit year,
                     ' separated by hyphens.
                     Assert.Matches("^\d\d-\d\d-\d{4}$", oFM.GetFileDate(strNote))
                     Assert.Contains("Size=8 Bytes", oFM.FileSpecInfo(strNote))
                     ' A missing file gives the same fixed text that EvteVanRS returns for
                     ' CantRetrieveInformation.
                     Assert.Equal("Can't Retrieve Information", oFM.FileSpecInfo("missing.txt"))
                     File.WriteAllText(Path.Combine("docs", "sub", "deep.TXT"), "x")
                     File.WriteAllText(Path.Combine("docs", "keep.log"), "x")
                     File.WriteAllText(Path.Combine("docs", "page.rtf"), "{\rtf1 Hello RTF}")
                     ' Only the document's plain text comes back, without RTF control words.
                     Assert.Equal("Hello RTF", oFM.LoadRTFFileFromDisk(Path.Combine("docs", "page.rtf")))
                     Assert.NotEmpty(oFM.GetDrivesArray())

                     Dim fBar As New QuaneNex_ProgressBar
                     fBar.Show()
                     oHvb.P_fProgressBar = fBar
                     Dim astrFound() As String = Nothing
                     Assert.True(oFM.FindFileSpecsWithMatchingExtension("docs", ".txt", astrFound))
                     Assert.Equal(2, astrFound.Length)
                     Assert.Equal(4, fBar.prgEvteVan_ProgressBar.Value)
                     fBar.Close()

                     ' Deleting by ".TXT" removes note.txt although its extension is lower case;
                     ' keep.log stays.
                     Assert.True(oFM.DeleteFilesInFolder("docs", ".TXT"))
                     Assert.False(File.Exists(strNote))
                     Assert.True(File.Exists(Path.Combine("docs", "keep.log")))
                     ' The overwrite question is the only box raised; its text ends with
                     ' "Overwrite?".
                     Assert.Equal({"Question"}, Said.Select(Function(s) If(s.EndsWith("Overwrite?"), "Question", s)))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Methods_RcNoListsBothWays_StringHelpers_DrawingAndBeep()
        Dim oM = NewHandles().GetObj(QNHandle.ohMethods)
        Dim al As New ArrayList, al2 As New ArrayList
        ' Numeric lines are padded to five digits, "x" is dropped, and "123456", already longer,
        ' is kept whole.
        Assert.True(oM.RcNoTextToArrayList("42" & vbCrLf & "x" & vbCrLf & "123456", al))
        Assert.Equal({"00042", "123456"}, al.Cast(Of String)())
        ' The reverse call joins the entries with CRLF and adds none at the end.
        Assert.Equal("00042" & vbCrLf & "123456", oM.ArrayListToRcNoText(al))
        ' Each "a,b" line is split across the two lists and each side padded, so "5,6" becomes
        ' 00005 and 00006.
        Assert.True(oM.DoubleRcNoTextToDoubleArrayList("5,6" & vbCrLf & "7,8", al, al2))
        Assert.Equal("00005,00006" & vbCrLf & "00007,00008", oM.DoubleArrayListToDoubleRcNoText(al, al2))

        Dim str As String = "0120"
        ' The ByRef string loses one leading "0", and the count removed, 1, is returned as a
        ' Short.
        Assert.Equal(1S, oM.StripLeadingChar(str, "0"))
        Assert.Equal("120", str)
        str = """ab""c "
        ' The input is "ab"c followed by a space; the expected "ab c" has no quotes and no
        ' trailing space.
        Assert.True(oM.StripDblQuotesFromInsideString(str))
        Assert.Equal("ab c", str)
        str = "ab " & ChrW(0) & " "
        ' Trailing spaces, and the null character between them, are all removed.
        Assert.True(oM.RemoveSpaceFromEndOfString(str))
        Assert.Equal("ab", str)
        str = "a" & vbCrLf & "b"
        ' The CRLF pair becomes one space, not two.
        Assert.True(oM.ReplaceCRLFInsideStringWithSpace(str))
        Assert.Equal("a b", str)

        Using bmp As New Bitmap(20, 20), g As Graphics = Graphics.FromImage(bmp)
            oM.FillARectangleF(g, Brushes.Red, New RectangleF(0, 0, 20, 20))
            oM.DrawABorderF(g, Pens.Blue, New RectangleF(2, 2, 10, 10))
            oM.DrawALine(g, Pens.Lime, New Point(0, 19), New Point(19, 19))
            ' (2,5) lies on the border's left edge at x=2, so it is blue. (5,5) is inside and
            ' keeps the red fill, since only the outline is drawn. (10,19) is on the lime line
            ' along the bottom row.
            Assert.Equal(Color.Blue.ToArgb(), bmp.GetPixel(2, 5).ToArgb())
            Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(5, 5).ToArgb())
            Assert.Equal(Color.Lime.ToArgb(), bmp.GetPixel(10, 19).ToArgb())
        End Using
        oM.SoundBeep()
        ' CallBeep's result must be 64 on a 64-bit system and 32 otherwise.
        Assert.Equal(If(Environment.Is64BitOperatingSystem, 64, 32), New QuaneNex_APITools().CallBeep(440, 10))
    End Sub

    <Fact>
    Public Sub Methods_AnErrorInTheRcNoList_IsShownAndReturnsFalse()
        RunOnSta(Sub()
                     InNewFolder()
                     Dim oM = NewHandles().GetObj(QNHandle.ohMethods)
                     Answer("OK")
                     ' A single line of 40,000 '1' characters makes the method fail; it shows a
                     ' box whose text starts "MESSAGE:" and returns False instead of throwing.
                     Assert.False(oM.RcNoTextToArrayList(New String("1"c, 40000), New ArrayList))
                     Assert.StartsWith("MESSAGE:", Said.Single())
                 End Sub)
    End Sub

    <Fact>
    Public Sub DateMethods_PartsFromText_AgeWarnings_AndAgeBetweenDates()
        RunOnSta(Sub()
                     InNewFolder()
                     Dim oD = NewHandles().GetObj(QNHandle.ohDateMethods)
                     Dim i16Age As Short
                     Assert.Equal(12S, oD.i16MonthFromString("12"))
                     ' Month 13 is out of range and gives 0 without raising a box.
                     Assert.Equal(0S, oD.i16MonthFromString("13"))
                     Assert.Equal(31S, oD.i16DayFromString("31"))
                     Assert.Equal(1999S, oD.i16YearFromString("1999"))
                     Assert.True(oD.blnAgeFromString("42", i16Age, 120S))
                     Assert.Equal(42S, i16Age)
                     Answer("OK")
                     ' Over the maximum of 120, and non-numeric text, each show a box and return
                     ' False.
                     Assert.False(oD.blnAgeFromString("150", i16Age, 120S))
                     Answer("OK")
                     Assert.False(oD.blnAgeFromString("old", i16Age, 120S))
                     Assert.Equal({"Age Cannot Exceed 120.", "Age Must Be Numeric."}, Said)
                     ' From 15 March 2000 to 14 March 2020 is one day short of twenty years, so
                     ' the age is 19.
                     Assert.Equal(19S, oD.i16AgeCalc(3S, 15S, 2000S, 3S, 14S, 2020S))
                 End Sub)
    End Sub

    <Fact>
    Public Sub InputBoxForString_KeepsTheBoxOpenUntilTheAnswerIsValid()
        RunOnSta(Sub()
                     Dim lstMessages As New List(Of String)
                     ' Each answer types an invalid value and presses OK, records the error label,
                     ' then types a valid value and presses OK again; the box must stay open after
                     ' the first OK.
                     Dim answerWith As Action(Of String, String) =
                         Sub(strBad, strGood)
                             WhenShown(Of QuaneNex_CustomInputBoxForString)(Sub(f)
                                                                               f.txtInputBox.Text = strBad
                                                                               f.btnOk.PerformClick()
                                                                               lstMessages.Add(f.lblMessage.Text)
                                                                               f.txtInputBox.Text = strGood
                                                                               f.btnOk.PerformClick()
                                                                           End Sub)
                         End Sub
                     answerWith("abc", " 42 ")
                     ' InputBoxForString does not return until its box closes, so the hook is
                     ' queued first. The numeric answer " 42 " comes back trimmed.
                     Assert.Equal("42", InputBoxForString("Age?", "Age", blnNumericRequired:=True))
                     answerWith("abc", "ABC")
                     ' For upper case, "abc" is refused and "ABC" accepted.
                     Assert.Equal("ABC", InputBoxForString("Code?", "Code", blnUpperCaseRequired:=True))
                     Assert.Equal({"Numeric Only, Please Fix Error Before Closing", "Upper Case Only, Please Fix Error Before Closing"}, lstMessages)
                 End Sub)
    End Sub

    <Fact>
    Public Sub Dialogs_ChoicesMessageBoxOutputProgressAbortAndLoading()
        RunOnSta(Sub()
                     InNewFolder()
                     ' With strChoice1 empty and strReturnValue "Green", the list opens on index
                     ' 1, so the empty choice is not listed and Green is second.
                     Dim fChoices As New QuaneNex_CustomInputBoxWithChoices With {.strChoice0 = "Red", .strChoice1 = "", .strChoice2 = "Green", .strChoice3 = "Blue", .strReturnValue = "Green"}
                     fChoices.Show()
                     Assert.Equal(1, fChoices.lbxChoices.SelectedIndex)
                     ' Changing the selection updates strReturnValue at once: index 2 is Blue.
                     fChoices.lbxChoices.SelectedIndex = 2
                     Assert.Equal("Blue", fChoices.strReturnValue)
                     fChoices.Close()

                     Dim fBox As New QuaneNex_CustomMessageBox
                     ' Btns:=3 shows No and Cancel; clicking No sets intMsgResp to 2.
                     fBox.InitializeVars("Saved.", Btns:=3, Title:="Save")
                     fBox.Show()
                     Assert.True(fBox.MsgCcl.Visible AndAlso fBox.MsgNo.Visible)
                     fBox.MsgNo.PerformClick()
                     Assert.Equal(2, fBox.intMsgResp)
                     Dim fTimed As New QuaneNex_CustomMessageBox
                     ' With the timer on, Show does not return until the box has painted and
                     ' hidden itself.
                     fTimed.InitializeVars("Gone soon.", Secs:=1, UseTimer:=True)
                     Dim blnPaintedWhileWaiting As Boolean = False
                     AddHandler fTimed.Paint, Sub() blnPaintedWhileWaiting = True
                     fTimed.Show()
                     Assert.True(blnPaintedWhileWaiting)
                     Assert.False(fTimed.Visible)

                     Dim fOut As New QuaneNex_OutputForm
                     fOut.Show()
                     For i As Integer = 1 To 25
                         fOut.DisplayNextLine("Line " & i)
                     Next
                     Assert.Equal("Line 25", fOut.txtQuaneNex_OutputForm.Lines.Reverse().First(Function(l) l.Length > 0))
                     Assert.True(fOut.txtQuaneNex_OutputForm.Lines.Length <= 20)
                     fOut.Close()
                     Dim dtStart = Now
                     Dim tsCpu = Process.GetCurrentProcess().TotalProcessorTime
                     ' The 1S pause must take at least one second of wall time but under half a
                     ' second of processor time, so the wait does not spin.
                     Assert.False(DisplayMessageUsingOutputForm(New Form, "Done", {"Saved", "All files"}, 1S))
                     Assert.True(Now >= dtStart.AddSeconds(1))
                     Assert.True((Process.GetCurrentProcess().TotalProcessorTime - tsCpu).TotalSeconds < 0.5, "The pause keeps the processor busy")

                     Dim fBar As New QuaneNex_ProgressBar With {.P_i32Maximum = 5}
                     fBar.Show()
                     ' Two updates on a bar with maximum 5 leave it at 3.
                     fBar.UpdateProgressBar()
                     fBar.UpdateProgressBar()
                     Assert.Equal(3, fBar.prgEvteVan_ProgressBar.Value)
                     fBar.Close()

                     Dim fAbort As New QuaneNex_ClickHereToAbort With {.oAbort = New EvteVanCS_ProcessAbortStatus}
                     fAbort.Show()
                     Answer("OK")
                     ' A Panel has no PerformClick, so Click raises OnClick through reflection;
                     ' the click sets the abort flag and shows "Print Job Aborted".
                     Click(fAbort.Panel1)
                     Assert.True(fAbort.oAbort.P_blnAbortProcess)
                     Assert.Equal({"Print Job Aborted"}, Said)

                     ' A 200-character caption becomes the window text and widens the form to at
                     ' least 1875 pixels.
                     Dim fLoading As New FwLoading With {.strText = New String("x"c, 200)}
                     fLoading.Show()
                     Assert.Equal(fLoading.strText, fLoading.Text)
                     Assert.True(fLoading.Width >= 1875)
                     fLoading.Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub ModuleHelpers_PathSleepOpacityTrialDateBuyNowAndShell()
        RunOnSta(Sub()
                     InNewFolder()
                     ' A path with the Visual Studio project folder and bin\Debug counts as
                     ' development; a Unix install path does not.
                     Assert.True(IsApplicationPathDevelopment("C:\VisualStudioProjects\FwMOTD\bin\Debug"))
                     Assert.False(IsApplicationPathDevelopment("/usr/lib/fwmotd"))
                     Dim dtStart = Now
                     ' Two half seconds must take at least one second.
                     SleepForThisManyHalfSeconds(2)
                     Assert.True(Now >= dtStart.AddSeconds(1))
                     Using bmp As New Bitmap(4, 4)
                         Using g = Graphics.FromImage(bmp)
                             g.Clear(Color.Red)
                         End Using
                         ' Half opacity on opaque red gives alpha near 255 × 0.5 = 127.5; the
                         ' range 120 to 135 allows for rounding.
                         Assert.InRange(CType(SetImgOpacity(bmp, 0.5F), Bitmap).GetPixel(1, 1).A, 120, 135)
                     End Using
                     ' A fresh folder has no trial purchase date recorded.
                     Assert.Equal("", FwMOTD_GetTrialPurchaseDate())

                     Dim strDays As String = Nothing
                     WhenShown(Of QuaneNex_MessageOfTheDayBuyNow)(Sub(f)
                                                                     strDays = f.lblDaysRemaining.Text
                                                                     f.Button1.PerformClick()
                                                                 End Sub)
                     ' The Buy Now form reads 30 days remaining here, and once Button1 is pressed
                     ' the call returns True.
                     Assert.True(FwFSF_BuyNow(NewHandles()))
                     Assert.Equal("Days Remaining = 30", strDays)

                     ' Each ShellToFwXXX call raises two boxes: first a question that begins by
                     ' saying the program must be installed, then a note naming the setup file.
                     Answer("No")
                     Answer("OK")
                     ShellToFwXXX(NewHandles(), "Family Savings Forecaster", "FwFSF")
                     Assert.StartsWith("You must first install Family Savings Forecaster.", Said(0))
                     Assert.Equal("You must first install FwFSF by running FwFSFSetup.msi which is located in the C:\PelbeNo\Fw_DOWNLOADS folder.", Said(1))
                     Answer("Yes")
                     Answer("OK")
                     ' Answering Yes instead of No still ends in the same note: the fourth entry
                     ' in Said equals the second.
                     ShellToFwXXX(NewHandles(), "Family Savings Forecaster", "FwFSF")
                     Assert.Equal({Said(1)}, Said.Skip(3))
                 End Sub)
    End Sub

    <Fact>
    Public Sub EvteVanCS_BoxesFilesStringsVersionAndAbortFlag()
        RunOnSta(Sub()
                     InNewFolder()
                     Dim oHcs As New EvteVanCS_ObjectHandles
                     Answer("Yes")
                     ' DisplayQuestion hands back the button pressed; DisplayMessage only shows
                     ' its text.
                     Assert.Equal(DialogResult.Yes, oHcs.GetObj(EvteVan.EvteVanCS.enuObjectHandle.ohDisplayMethods).DisplayQuestion("Go on?", "Question"))
                     Answer("OK")
                     oHcs.GetObj(EvteVan.EvteVanCS.enuObjectHandle.ohDisplayMethods).DisplayMessage("Done.", "")
                     Assert.Equal({"Go on?", "Done."}, Said)

                     Dim oFS As EvteVanCS_FileMethods = oHcs.GetObj(EvteVan.EvteVanCS.enuObjectHandle.ohFileMethods)
                     ' CreateFolderBelowPath returns the new folder's path, which must then exist.
                     Dim strFolder = oFS.CreateFolderBelowPath("base", "sub")
                     Assert.True(oFS.DirectoryExists(strFolder))
                     File.WriteAllText("a.txt", "x")
                     ' The extension keeps its dot, and the base name drops it.
                     Assert.Equal(".txt", oFS.GetExtNameFromPath("a.txt"))
                     Assert.Equal("a", oFS.GetBaseNameFromPath("a.txt"))
                     Assert.True(oFS.DeleteFile("a.txt"))
                     Assert.False(oFS.FileExists("a.txt"))

                     Dim oSM As EvteVanCS_StringMethods = oHcs.GetObj(EvteVan.EvteVanCS.enuObjectHandle.ohStringMethods)
                     ' The text is cut at the first null character: a leading null leaves nothing,
                     ' and trailing nulls are removed.
                     Assert.Equal("", oSM.StripNullCharsFromString(ChrW(0) & "abc"))
                     Assert.Equal("abc", oSM.StripNullCharsFromString("abc"))
                     Assert.Equal("abc", oSM.StripNullCharsFromString("abc" & ChrW(0) & ChrW(0)))
                     ' getVersion returns an empty string here, and a new abort status starts
                     ' False.
                     Assert.Equal("", New EvteVanCS_ClickOnce().getVersion())
                     Assert.False(New EvteVanCS_ProcessAbortStatus().P_blnAbortProcess)
                 End Sub)
    End Sub

    <Fact>
    Public Sub EvteVanRS_ReadsItsResources_AndWritesTheResx()
        InNewFolder()
        Dim oRS As EvteVanRS_Methods = New EvteVanRS_ObjectHandles().GetObj(EvteVan.EvteVanRS.enuObjectHandle.ohMethods)
        ' Strings, bitmaps and icons are read from the library's embedded resources; both images
        ' are 16 pixels wide.
        Assert.Equal("Can't Retrieve Information", oRS.EvteVanGetStringFromRes("CantRetrieveInformation"))
        Assert.Equal(16, oRS.EvteVanGetBitmapFromRes("Fw_Icon").Width)
        Assert.Equal(16, oRS.EvteVanGetIconFromRes("Fw_MOTD").Width)

        ' The writers read and write the maker's own paths; under Mono those are file names here.
        oRS.EvteVanGetBitmapFromRes("Fw_Icon").Save("F:\DEV\dotNet\Images\Fw\Fw_Icon.bmp")
        ' The four icon files that the icon writer reads are all made from the same Fw_MOTD icon.
        For Each strName In {"Fw", "Fw_Male", "Fw_Female", "Fw_MOTD"}
            Using fs = File.Create("F:\DEV\dotNet\Images\Fw\" & strName & ".ico")
                oRS.EvteVanGetIconFromRes("Fw_MOTD").Save(fs)
            End Using
        Next
        ' Each writer produces its .resx at its fixed path, which is checked below for one of the
        ' names it holds.
        oRS.EvteVanWriteStringsToRes()
        oRS.EvteVanWriteBitmapsToRes()
        oRS.EvteVanWriteIconsToRes()
        Assert.Contains("NameX", File.ReadAllText("C:\Documents and Settings\Sample User\My Documents\My .Net Development\Projects\EvteVan\EvteVan_Resources\EvteVanRS_Strings.resx"))
        Assert.Contains("Fw_Icon", File.ReadAllText("F:\DEV\dotNet\Components\InHouse\DLLs\EvteVanRS\EvteVanRS_Bitmaps.resx"))
        Assert.Contains("Fw_Female", File.ReadAllText("F:\DEV\dotNet\Components\InHouse\DLLs\EvteVanRS\EvteVanRS_Icons.resx"))
    End Sub

End Class
