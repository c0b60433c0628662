''' <summary>
''' Starts the program through its main path under the classic and the other splash, expecting the
''' first famous quote in the browser and the famous-quotes selection stored in the general info
''' XML. A second test stores the splash settings, changes them in memory and retrieves them.
''' </summary>
Public Class StartTests

    <Theory, InlineData(True), InlineData(False)>
    Public Sub Start_ShowsTheFamousQuotesMessagePastEitherSplash_AndExitStoresTheSettings(blnClassicSplash As Boolean)
        RunOnSta(Sub()
                     InNewFolder()
                     Global.FwMOTD.FwMOTD.blnFwMOTD_ClassicSplash = blnClassicSplash
                     WriteMotdFile(enuMessageOfTheDaySelection.motdFamousQuotes, "Well begun is half done.", "Second quote")
                     Dim strShown As String = Nothing
                     RunMain(Sub(b) strShown = b.rtxMessage.Text)

                     Assert.Equal("Well begun is half done.", strShown)
                     Dim oXML As New QuaneNex_XMLStorage
                     Assert.Equal(CInt(enuMessageOfTheDaySelection.motdFamousQuotes), oXML.Retrieve(strFwMOTD_GenlInfoSpec, "Selections", "MOTD", -1))
                 End Sub)
    End Sub

    <Fact>
    Public Sub Settings_StoredOnExit_AreReadBackOnTheNextStart()
        RunOnSta(Sub()
                     InNewFolder()
                     Global.FwMOTD.FwMOTD.blnFwMOTD_ClassicSplash = False
                     Global.FwMOTD.FwMOTD.i16FwMOTD_SplashTime = 9
                     Global.FwMOTD.FwMOTD.FwFR_Main_StoreSettings(New QuaneNex_ObjectHandles)
                     ' The values change after storing, so the assertions pass only if retrieving
                     ' reads the stored False and 9 back over them.
                     Global.FwMOTD.FwMOTD.blnFwMOTD_ClassicSplash = True
                     Global.FwMOTD.FwMOTD.i16FwMOTD_SplashTime = 4

                     Global.FwMOTD.FwMOTD.FwFR_Main_RetrieveSettings(New QuaneNex_ObjectHandles)

                     Assert.False(Global.FwMOTD.FwMOTD.blnFwMOTD_ClassicSplash)
                     Assert.Equal(9, Global.FwMOTD.FwMOTD.i16FwMOTD_SplashTime)
                 End Sub)
    End Sub

End Class
