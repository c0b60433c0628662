Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared steps for the tests: a UI thread, a fresh working folder (the program keeps its
''' C:\PelbeNo files relative to it here), message files written through the program's own file
''' class, and a hook that acts on a form once it is shown.
''' </summary>
Module Helpers

    Public Sub RunOnSta(action As Action)
        Dim err As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    action()
                                Catch ex As Exception
                                    err = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not t.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The UI did not finish; open: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name & " '" & f.Text & "' " & f.Visible)))
        If err IsNot Nothing Then Throw New Exception(err.ToString, err)
    End Sub

    ''' <summary>Starts in an empty folder with the program's globals assigned.</summary>
    Public Sub InNewFolder()
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "FwMOTD.Tests", Guid.NewGuid.ToString("N"))).FullName
        AssignGlobals()
        Global.FwMOTD.FwMOTD.AssignMOTDGlobals()
        Global.FwMOTD.FwMOTD.i16FwMOTD_SplashTime = 1
        Global.FwMOTD.FwMOTD.blnFwMOTD_ClassicSplash = True
    End Sub

    ''' <summary>
    ''' Writes the header (position 2) and one record a message; a message starting with "D:" is
    ''' written deleted. Returns the file spec.
    ''' </summary>
    Public Function WriteMotdFile(eMOTD As enuMessageOfTheDaySelection, ParamArray strMessages() As String) As String
        Dim io As New clsQuaneNex_MessageOfTheDayFileIO
        io.oHcs = New EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
        io.AssignFileSpec(eMOTD, enuScriptureOfTheDaySelection.sotdNotSelected, enuPelbeNoSoftwarePackage.fwswNone)
        io.OpenMOTDFile()
        io.strRecordType = "I"
        io.strMainBookRefPageNumber = "2"
        io.WriteMOTDRecord(1)
        For i As Integer = 0 To strMessages.Length - 1
            io.Initialization()
            io.strRecordType = "M"
            io.strDay = (i + 1).ToString
            io.eWriteMode = If(strMessages(i).StartsWith("D:"), enuWriteMode.wmDeleting, enuWriteMode.wmUpdating)
            io.strMessageText = strMessages(i)
            io.WriteMOTDRecord(i + 2)
        Next
        io.CloseMOTDFile()
        Return io.P_strFileSpec
    End Function

    ''' <summary>
    ''' Runs action once on the first visible form of type T, from the UI thread's idle loop, once
    ''' no splash is left on screen.
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(action As Action(Of T), Optional strTypeName As String = Nothing)
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      Dim forms = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible)
                      If forms.Any(Function(f) f.Name.Contains("Splash")) Then Return
                      Dim target = forms.OfType(Of T)().FirstOrDefault(Function(f) strTypeName Is Nothing OrElse f.GetType().Name = strTypeName)
                      If target Is Nothing Then Return
                      RemoveHandler Application.Idle, handler
                      action(target)
                  End Sub
        AddHandler Application.Idle, handler
    End Sub

End Module
