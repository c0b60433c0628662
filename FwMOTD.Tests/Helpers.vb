Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared steps for the tests: a UI thread, a fresh working folder (the program keeps its
''' C:\PelbeNo files relative to it here), message files written through the program's own file
''' class, and hooks that act on forms and message boxes once they are shown.
''' </summary>
Module Helpers

    ''' <summary>What the message and input boxes answered by Answer said, in order.</summary>
    Public Said As New List(Of String)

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
        ' Update mode lives on in Main's module, as it does between passes of one run.
        GetType(Global.FwMOTD.FwMOTD).GetField("blnCandyRee1", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, False)
        Said.Clear()
    End Sub

    ''' <summary>
    ''' Writes the header (position 2) and one record a message; a message starting with "D:" is
    ''' written deleted. Returns the file spec.
    ''' </summary>
    Public Function WriteMotdFile(eMOTD As enuMessageOfTheDaySelection, ParamArray strMessages() As String) As String
        Dim io = OpenMotdFile(eMOTD)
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

    ''' <summary>Reads a message file back: "status:day:text" of each record after the header.</summary>
    Public Function ReadMotdFile(eMOTD As enuMessageOfTheDaySelection) As List(Of String)
        Dim io = OpenMotdFile(eMOTD)
        Dim lst As New List(Of String)
        For r As Long = 2 To io.lngHighMOTDRecord()
            io.ReadMOTDRecord(r)
            lst.Add(io.strStatus & ":" & io.strDay & ":" & io.strMessageText)
        Next
        io.CloseMOTDFile()
        Return lst
    End Function

    ''' <summary>Opens the selection's message file through the program's own file class.</summary>
    Private Function OpenMotdFile(eMOTD As enuMessageOfTheDaySelection) As clsQuaneNex_MessageOfTheDayFileIO
        Dim io As New clsQuaneNex_MessageOfTheDayFileIO
        io.oHcs = New EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
        io.AssignFileSpec(eMOTD, enuScriptureOfTheDaySelection.sotdNotSelected, enuPelbeNoSoftwarePackage.fwswNone)
        io.OpenMOTDFile()
        Return io
    End Function

    ''' <summary>The forms on screen, or none while a splash is still showing.</summary>
    Private Function VisibleFormsPastSplash() As List(Of Form)
        Dim forms = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        If forms.Any(Function(f) f.Name.Contains("Splash")) Then forms.Clear()
        Return forms
    End Function

    ''' <summary>
    ''' Runs action once on the first visible form of type T that fits, from the UI thread's idle
    ''' loop, once no splash is left on screen.
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(action As Action(Of T), Optional fits As Func(Of T, Boolean) = Nothing)
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      Dim target = VisibleFormsPastSplash().OfType(Of T)().LastOrDefault(Function(f) fits Is Nothing OrElse fits(f))
                      If target Is Nothing Then Return
                      RemoveHandler Application.Idle, handler
                      action(target)
                  End Sub
        AddHandler Application.Idle, handler
    End Sub

    ''' <summary>
    ''' Answers the next message box or input box: types strTyped into an input box, then clicks
    ''' the button named strButton. What the box said goes to Said.
    ''' </summary>
    Public Sub Answer(strButton As String, Optional strTyped As String = Nothing)
        WhenShown(Of Form)(Sub(f)
                               Dim fText = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                               Said.Add(If(fText Is Nothing, f.Text, CStr(fText.GetValue(f))))
                               If strTyped IsNot Nothing Then f.Controls.OfType(Of TextBox)().First().Text = strTyped
                               f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = strButton).PerformClick()
                           End Sub, Function(f) f.GetType() Is GetType(Form) OrElse f.GetType().Name = "MessageBoxForm")
    End Sub

    ''' <summary>Closes the next print dialog with its OK or Cancel.</summary>
    Public Sub AnswerPrintDialog(blnOk As Boolean)
        WhenShown(Of Form)(Sub(p)
                               If blnOk Then CType(p.AcceptButton, Button).PerformClick() Else p.DialogResult = DialogResult.Cancel
                           End Sub, Function(f) f.GetType().Name = "DialogForm")
    End Sub

    ''' <summary>
    ''' Runs the program's Main. Each time it shows the browser, the next pass acts on it; a pass
    ''' that leaves the browser open, and a showing with no pass left, end with Exit.
    ''' </summary>
    Public Sub RunMain(ParamArray passes() As Action(Of QuaneNex_MessageOfTheDayBrowser))
        Dim i As Integer = 0
        Dim blnFresh As Boolean = True
        Dim hooked As New HashSet(Of Form)
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      Dim b = VisibleFormsPastSplash().OfType(Of QuaneNex_MessageOfTheDayBrowser)().FirstOrDefault()
                      If b Is Nothing OrElse Not b.Enabled OrElse Not blnFresh Then Return
                      blnFresh = False
                      If hooked.Add(b) Then AddHandler b.VisibleChanged, Sub() blnFresh = blnFresh OrElse b.Visible
                      If i < passes.Length Then
                          i += 1
                          passes(i - 1)(b)
                      End If
                      If b.Visible Then b.cmdOk.PerformClick()
                  End Sub
        AddHandler Application.Idle, handler
        Try
            Global.FwMOTD.FwMOTD.Main()
        Finally
            RemoveHandler Application.Idle, handler
        End Try
    End Sub

    Public Sub DoubleClick(c As Control)
        c.GetType().GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Opens the browser on its own, as the options dialog's Browse does, without waiting for it
    ''' to close.
    ''' </summary>
    Public Function ShowBrowser(eMOTD As enuMessageOfTheDaySelection, Optional eSOTD As enuScriptureOfTheDaySelection = enuScriptureOfTheDaySelection.sotdNotSelected, Optional blnUpdateMode As Boolean = False) As QuaneNex_MessageOfTheDayBrowser
        Dim b As New QuaneNex_MessageOfTheDayBrowser
        b.oHcs = New EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
        b.oHrs = New EvteVan.EvteVanRS.EvteVanRS_ObjectHandles
        b.oHvb = New QuaneNex_ObjectHandles
        b.eMOTD = eMOTD
        b.eSOTD = eSOTD
        b.blnUpdateMode = blnUpdateMode
        b.Show()
        Return b
    End Function

    ''' <summary>The helper registry as a PelbeNo program sets it up: one oHcs handed to the helpers.</summary>
    Public Function NewHandles() As QuaneNex_ObjectHandles
        Dim oHvb As New QuaneNex_ObjectHandles
        Dim oHcs As New EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
        For Each eHdl In {EvteVan.QuaneNex.enuObjectHandle.ohMethods, EvteVan.QuaneNex.enuObjectHandle.ohFileMethods, EvteVan.QuaneNex.enuObjectHandle.ohPrintingMethods, EvteVan.QuaneNex.enuObjectHandle.ohDateMethods}
            oHvb.GetObj(eHdl).oHcs = oHcs
        Next
        Return oHvb
    End Function

    Public Sub Click(c As Control)
        c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

End Module
