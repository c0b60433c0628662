' Wraps common drive, file and folder work for a Windows Forms app: listing drives, describing
' files, recursive search by extension, loading and saving text, and filtered deletion. Errors and
' prompts go through a message object taken from the oHcs handle set. The file-existence check,
' extension lookup and progress bar come from the oHcs and oHvb handle sets. The constructor sets
' neither handle set, so a caller must assign oHcs (and oHvb for searches) before calling any
' method that reports errors or uses them. Most methods catch their own exceptions, show them, and
' return a fallback value instead of throwing.
#Region "Imports"
Imports EvteVan.EvteVanCS.EvteVanCS_Methods
Imports EvteVan.EvteVanCS.enuMostCommonRegistryKeys
Imports System.Security
Imports System.IO
Imports EvteVan.EvteVanRS.EvteVanRS_Methods
#End Region

#Region "namespace EvteVan"
Public Class QuaneNex_FileMethods
    ''' <summary>
    ''' Backing field for oHvb; it is read only through the property, and only the extension search
    ''' uses it, to reach the progress bar form.
    ''' </summary>
    Private mvarP_oObjectHandles_vb As QuaneNex_ObjectHandles
    ''' <summary>
    ''' Backing field for oHcs; every error display, message, question and file-existence check in
    ''' this class goes through it.
    ''' </summary>
    Private mvarP_oObjectHandles_cs As EvteVanCS.EvteVanCS_ObjectHandles

    Public Sub New()
    End Sub

#Region "Drive Methods"
    ''' <summary>
    ''' Returns the logical drive roots, or Nothing if listing them throws, so callers must check
    ''' for Nothing before iterating.
    ''' </summary>
    Public Function GetDrivesArray() As String()
        Dim astr() As String = Nothing

        Try
            astr = System.IO.Directory.GetLogicalDrives
        Catch oEx As SystemException
            oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayError(oEx)
        End Try
        Return astr
    End Function
    ''' <summary>
    ''' Reports readiness through DriveInfo.IsReady; a letter DriveInfo rejects shows the error and
    ''' returns False, so False means either not ready or invalid.
    ''' </summary>
    Public Function GetDriveIsReady(strDriveLetter As String) As Boolean
        Dim blnIsReady As Boolean = False
        Dim oDriveInfo As System.IO.DriveInfo

        Try
            oDriveInfo = New System.IO.DriveInfo(strDriveLetter)
            blnIsReady = oDriveInfo.IsReady
        Catch oEx As SystemException
            oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayError(oEx)
            Return False
        End Try
        oDriveInfo = Nothing

        Return blnIsReady
    End Function
    ''' <summary>
    ''' DriveInfo.VolumeLabel throws when the drive is not ready, so an empty removable drive shows
    ''' an error and returns the literal "Exception" rather than an empty label.
    ''' </summary>
    Public Function GetVolumeLabel(strDriveLetter As String) As String
        Dim strVolumeLabel As String = ""
        Dim oDriveInfo As System.IO.DriveInfo

        Try
            oDriveInfo = New System.IO.DriveInfo(strDriveLetter)
            strVolumeLabel = oDriveInfo.VolumeLabel
        Catch oEx As SystemException
            oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayError(oEx)
            Return "Exception"
        End Try
        oDriveInfo = Nothing

        Return strVolumeLabel
    End Function
    ''' <summary>
    ''' Maps the DriveType enum to fixed display strings; DriveType.NoRootDirectory has no case of
    ''' its own and comes back as "CaseElse", and a failure returns "Exception".
    ''' </summary>
    Public Function GetDriveType(strDriveLetter As String) As String
        Try
            Dim oDriveInfo As New System.IO.DriveInfo(strDriveLetter)
            Select Case oDriveInfo.DriveType
                Case System.IO.DriveType.CDRom
                    Return "CDRom"
                Case System.IO.DriveType.Fixed
                    Return "Fixed"
                Case System.IO.DriveType.Ram
                    Return "RamDisk"
                Case System.IO.DriveType.Removable
                    Return "Removable"
                Case System.IO.DriveType.Unknown
                    Return "UnknownType"
                Case System.IO.DriveType.Network
                    Return "Network"
                Case Else
                    Return "CaseElse"
            End Select
        Catch oEx As SystemException
            oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayError(oEx)
            Return "Exception"
        End Try
    End Function
#End Region

#Region "Path, FileSpec, FileName Methods"
    ''' <summary>
    ''' Builds a multi-line "Name=value" report and also fills the ByRef outputs. The resource text
    ''' "CantRetrieveInformation" is returned for an empty spec, a missing file or a caught error.
    ''' Only lngFileSize is reset up front, so on failure the other ByRef arguments keep whatever
    ''' the caller passed in.
    ''' </summary>
    Public Function FileSpecInfo(strFileSpec As String, Optional ByRef lngFileSize As Long = 0, Optional ByRef strPath As String = "", Optional ByRef strType As String = "", Optional ByRef strDateCreated As String = "", Optional ByRef strDateLastAccessed As String = "", Optional ByRef strDateLastUpdated As String = "") As String
        Dim oFwRS As New EvteVanRS.EvteVanRS_Methods
        Dim fi As IO.FileInfo = Nothing

        lngFileSize = 0
        ' Seeded before any check so every early exit path returns the resource message without
        ' further assignment.
        FileSpecInfo = oFwRS.EvteVanGetStringFromRes("CantRetrieveInformation")

        If Len(strFileSpec) > 0 Then
            If File.Exists(strFileSpec) Then
                Try
                    fi = New IO.FileInfo(strFileSpec)
                    ' Cleared here so the report is built only after FileInfo was created
                    ' successfully.
                    FileSpecInfo = ""
                    FileSpecInfo += "Path=" & fi.FullName & vbNewLine & vbNewLine
                    FileSpecInfo += "Type=" & FileSpecType(strFileSpec) & vbNewLine
                    FileSpecInfo += "Size=" & fi.Length & " Bytes" & vbNewLine
                    ' Dates are turned into text by implicit Date-to-String conversion, so their
                    ' format follows the current culture.
                    FileSpecInfo += "Date Created=" & fi.CreationTime & vbNewLine
                    FileSpecInfo += "Date Last Accessed=" & fi.LastAccessTime & vbNewLine
                    FileSpecInfo += "Date Last Modified=" & fi.LastWriteTime

                    strPath = fi.FullName
                    strType = FileSpecType(strFileSpec)
                    lngFileSize = fi.Length
                    ' These ByRef outputs are assigned only after the whole report string was
                    ' built without an exception.
                    strDateCreated = fi.CreationTime
                    strDateLastAccessed = fi.LastAccessTime
                    strDateLastUpdated = fi.LastWriteTime
                Catch oEx As SystemException
                    oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayError(oEx)
                    ' Resets the return value, discarding any partly built report from before the
                    ' exception.
                    FileSpecInfo = oFwRS.EvteVanGetStringFromRes("CantRetrieveInformation")
                Finally
                    If fi IsNot Nothing Then
                        fi = Nothing
                    End If
                End Try
            End If
        End If

        If oFwRS IsNot Nothing Then
            oFwRS = Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns 0 for an empty spec or a missing file, which callers cannot tell apart from a real
    ''' zero-byte file.
    ''' </summary>
    Public Function GetFileSize(strFileSpec As String) As Long
        Dim lngFileSizeInBytes As Long = 0

        If Len(strFileSpec) < 1 Then
            Return lngFileSizeInBytes
        End If

        If Not File.Exists(strFileSpec) Then
            Return lngFileSizeInBytes
        End If

        Dim fi As New IO.FileInfo(strFileSpec)
        lngFileSizeInBytes = fi.Length
        Return lngFileSizeInBytes
    End Function
    ''' <summary>
    ''' Formats LastWriteTime (local time) as month-day-year with zero padding, and writes a 24-hour
    ''' hour:minute:second string into strFileTime. For example, month 3, day 9 and hour 7 become
    ''' "03-09-…" and "07:…". Empty or missing specs return "" and leave strFileTime untouched.
    ''' </summary>
    Public Function GetFileDate(strFileSpec As String, Optional ByRef strFileTime As String = "") As String
        Dim strFileDate As String = ""

        If Len(strFileSpec) < 1 Then
            Return strFileDate
        End If

        If Not File.Exists(strFileSpec) Then
            Return strFileDate
        End If

        Dim fi As New IO.FileInfo(strFileSpec)
        Dim dtFileInfo As Date = fi.LastWriteTime

        strFileDate = Format(dtFileInfo.Month, "0#") & "-" & Format(dtFileInfo.Day, "0#") & "-" & Format(dtFileInfo.Year, "000#")
        strFileTime = Format(dtFileInfo.Hour, "0#") & ":" & Format(dtFileInfo.Minute, "0#") & ":" & Format(dtFileInfo.Second, "0#")

        Return strFileDate
    End Function
    ''' <summary>
    ''' Compares the whole attribute value against single flags, so only a file carrying exactly one
    ''' attribute gets a name. Archive plus ReadOnly (32 + 1 = 33) matches no case and returns
    ''' "Unknown".
    ''' </summary>
    Public Function FileSpecType(strFileSpec As String) As String
        Dim fi As New IO.FileInfo(strFileSpec)

        FileSpecType = ""

        Select Case CLng(fi.Attributes)
            Case CLng(FileAttributes.Archive) : FileSpecType = "Archive"
            Case CLng(FileAttributes.Compressed) : FileSpecType = "Compressed"
            Case CLng(FileAttributes.Device) : FileSpecType = "Device"
            Case CLng(FileAttributes.Directory) : FileSpecType = "Directory"
            Case CLng(FileAttributes.Encrypted) : FileSpecType = "Encrypted"
            Case CLng(FileAttributes.Hidden) : FileSpecType = "Hidden"
            Case CLng(FileAttributes.Normal) : FileSpecType = "Normal"
            Case CLng(FileAttributes.NotContentIndexed) : FileSpecType = "NotContentIndexed"
            Case CLng(FileAttributes.Offline) : FileSpecType = "Offline"
            Case CLng(FileAttributes.ReadOnly) : FileSpecType = "ReadOnly"
            Case CLng(FileAttributes.ReparsePoint) : FileSpecType = "ReparsePoint"
            Case CLng(FileAttributes.SparseFile) : FileSpecType = "SparseFile"
            Case CLng(FileAttributes.System) : FileSpecType = "System"
            Case CLng(FileAttributes.Temporary) : FileSpecType = "Temporary"
            Case Else : FileSpecType = "Unknown"
        End Select
    End Function

    ''' <summary>
    ''' Recursively collects full paths whose extension equals strDotExtension (dot included, case
    ''' ignored) into the ByRef array, appending across all recursion levels. It returns True if
    ''' this folder or any searched descendant held a match. Files and folders rejected by the
    ''' attribute check are skipped. So are files whose path contains "RECYCLED", and child folders
    ''' named exactly "PerfLogs" or "Backup". The progress bar advances once per matching file and
    ''' once per child folder entered.
    ''' </summary>
    Public Function FindFileSpecsWithMatchingExtension(strDriveLetter As String, strDotExtension As String, ByRef astrMatchingFileSpecs() As String) As Boolean
        Dim blnMatchingFileFound As Boolean = False

        Dim oDirInfo As New IO.DirectoryInfo(strDriveLetter)
        ' GetDirectories and GetFiles run here, outside the Try, so a folder that cannot be listed
        ' throws to the caller. During recursion, that caller is the parent level's inner Try,
        ' which skips the folder.
        Dim astrDirInfo() As IO.DirectoryInfo = oDirInfo.GetDirectories()
        Dim oChildDirInfo As IO.DirectoryInfo
        Dim astrFileInfo() As IO.FileInfo = oDirInfo.GetFiles
        Dim oFileInfo As IO.FileInfo
        Dim shtNumMatchingFiles As Int16 = 0
        Dim oPBar As QuaneNex_ProgressBar = oHvb.GetObj(enuObjectHandle.ohfrmProgressBar)

        Try
            For Each oFileInfo In astrFileInfo
                If FileInfoIsNotHiddenOrSystem(oFileInfo) Then
                    If UCase(oFileInfo.Extension) = UCase(strDotExtension) Then
                        If InStr(UCase(oFileInfo.FullName), "RECYCLED") = 0 Then

                            If oPBar IsNot Nothing Then
                                oHvb.GetObj(enuObjectHandle.ohfrmProgressBar).UpdateProgressBar()
                            End If

                            ' Appends at UBound + 1. A Nothing array starts at index 0; an array
                            ' whose UBound is 2 gets the new path at index 3. The counter is only
                            ' set from UBound when the array exists, which is why a fresh array
                            ' begins at 0.
                            If astrMatchingFileSpecs IsNot Nothing Then
                                shtNumMatchingFiles = UBound(astrMatchingFileSpecs)
                                shtNumMatchingFiles += 1
                            End If
                            ReDim Preserve astrMatchingFileSpecs(shtNumMatchingFiles)
                            astrMatchingFileSpecs(shtNumMatchingFiles) = oFileInfo.FullName
                            blnMatchingFileFound = True
                        End If
                    End If
                End If
            Next

            For Each oChildDirInfo In astrDirInfo
                ' Name checks are exact and case-sensitive, so "perflogs" would still be searched.
                If oChildDirInfo.Name = "PerfLogs" Then Continue For
                If oChildDirInfo.Name = "Backup" Then Continue For
                If DirInfoIsNotHiddenOrSystem(oChildDirInfo) Then
                    If oPBar IsNot Nothing Then
                        oHvb.GetObj(enuObjectHandle.ohfrmProgressBar).UpdateProgressBar()
                    End If
                    Try
                        ' The same ByRef array is handed down, so the child level appends to it
                        ' directly and this level sees the results.
                        If FindFileSpecsWithMatchingExtension(oChildDirInfo.FullName(), strDotExtension, astrMatchingFileSpecs) Then
                            blnMatchingFileFound = True
                        End If
                    Catch ex As System.UnauthorizedAccessException
                        Continue For
                    Catch ex As PathTooLongException
                        Continue For
                    Catch e As Exception
                    End Try
                End If
            Next
        Catch oEx As SystemException
            oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayError(oEx)
        End Try

        Return blnMatchingFileFound
    End Function
    ''' <summary>
    ''' True unless the attribute value is one of the exact combinations rejected by
    ''' IsNotExcludedAttributeCombination.
    ''' </summary>
    Public Function FileInfoIsNotHiddenOrSystem(f As IO.FileInfo) As Boolean
        FileInfoIsNotHiddenOrSystem = True
        If Not IsNotExcludedAttributeCombination(f.Attributes) Then
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same test as for files, applied to a folder's attributes, used to decide whether recursion
    ''' enters it.
    ''' </summary>
    Public Function DirInfoIsNotHiddenOrSystem(d As IO.DirectoryInfo) As Boolean
        DirInfoIsNotHiddenOrSystem = True
        If Not IsNotExcludedAttributeCombination(d.Attributes) Then
            Return False
        End If
    End Function
    ''' <summary>
    ''' Tests the raw attribute value for exact equality against a fixed list. Any value not listed,
    ''' including other combinations containing Hidden or System, returns True.
    ''' </summary>
    Public Function IsNotExcludedAttributeCombination(x As Int64) As Boolean
        IsNotExcludedAttributeCombination = True
        If x = 2 Then Return False ' Hidden
        If x = 4 Then Return False ' System
        If x = 6 Then Return False ' Hidden, System
        If x = 22 Then Return False ' Hidden, System, Directory
        If x = 34 Then Return False ' Hidden, Archive
        If x = 36 Then Return False ' System, Archive
        If x = 39 Then Return False
        If x = 38 Then Return False
        If x = 9238 Then Return False
        If x = 8211 Then Return False
        If x = 8212 Then Return False
        If x = 8208 Then Return False
    End Function
#End Region

#Region "Load Files Methods"
    ''' <summary>
    ''' Loads the file through a hidden RichTextBox, whose LoadFile expects RTF, and returns only
    ''' its plain Text, so formatting is dropped. It returns "" when the file is missing or the
    ''' format is rejected. The missing-file message appears only in verbose mode, but the
    ''' invalid-format message always appears.
    ''' </summary>
    Public Function LoadRTFFileFromDisk(strFileSpec As String, Optional blnVerboseMode As Boolean = False) As String
        Dim blnFileExists As Boolean = False
        Dim blnErrorEncountered As Boolean = False
        Dim oRichTextBox As RichTextBox = New System.Windows.Forms.RichTextBox
        Dim strText As String = ""
        Dim strMessage As String, strMessageTitle As String

        If Len(strFileSpec) > 0 Then
            If oHcs.GetObj(EvteVanCS.enuObjectHandle.ohFS).FileExists(strFileSpec) Then
                blnFileExists = True
            End If
        End If

        If blnFileExists Then
            Try
                oRichTextBox.LoadFile(strFileSpec)
            Catch ex As System.ArgumentException
                ' LoadFile signals a non-RTF file with ArgumentException; only that type is caught
                ' here, while other exceptions leave the method.
                blnErrorEncountered = True
            Finally

            End Try
            If blnErrorEncountered Then
                strMessage = "Problem Reading " & strFileSpec & " (invalid file format)"
                strMessageTitle = "Error"
                oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayMessage(strMessage, strMessageTitle)
            Else
                strText = oRichTextBox.Text
            End If
            oRichTextBox.Dispose()
        Else
            If blnVerboseMode Then
                strMessage = "Problem Reading " & strFileSpec
                strMessageTitle = "Error"
                oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayMessage(strMessage, strMessageTitle)
            End If
        End If

        Return strText
    End Function
    ''' <summary>
    ''' Reads the file one byte position at a time through an ASCII StreamReader. It keeps
    ''' characters 32 to 127 and turns each carriage return (13) into vbNewLine. Line feeds and
    ''' other control characters are dropped, so a CRLF pair yields one newline. Any exception shows
    ''' a message and returns the text gathered so far.
    ''' </summary>
    Public Function LoadTXTFileFromDisk(strFileSpec As String, Optional blnVerboseMode As Boolean = False) As String
        Dim blnFileExists As Boolean = False
        Dim blnErrorEncountered As Boolean = False
        Dim strText As String = ""
        Dim strMessage As String, strMessageTitle As String

        If Len(strFileSpec) > 0 Then
            If oHcs.GetObj(EvteVanCS.enuObjectHandle.ohFS).FileExists(strFileSpec) Then
                blnFileExists = True
            End If
        End If

        If blnFileExists Then
            Dim myFileStream As System.IO.Stream = Nothing
            Try
                myFileStream = System.IO.File.OpenRead(strFileSpec)
                Dim myStreamReader As New System.IO.StreamReader(myFileStream, System.Text.Encoding.ASCII)
                myStreamReader.BaseStream.Seek(0, SeekOrigin.Begin)
                myStreamReader.BaseStream.Position = 0
                Dim position As Long = 0

                ' Runs once per byte of the stream length, so the number of Read calls equals the
                ' file size in bytes.
                Do While position < myStreamReader.BaseStream.Length()
                    ' Only element 0 is filled by the one-character Read below.
                    Dim strt As Char() = New Char(1) {}
                    myStreamReader.Read(strt, 0, 1)
                    If Asc(strt(0)) >= 32 And Asc(strt(0)) <= 127 Then
                        strText += strt(0)
                    Else
                        If Asc(strt(0)) = 13 Then
                            strText += vbNewLine
                        End If
                    End If
                    position += 1
                    ' Moves the underlying stream to the next byte after each read, keeping
                    ' position and the loop count in step.
                    myStreamReader.BaseStream.Position = position
                Loop

                myStreamReader.DiscardBufferedData()
                myStreamReader.Close()
            Catch
                If myFileStream IsNot Nothing Then myFileStream.Close()
                strMessage = "Problem Reading " & strFileSpec
                strMessageTitle = "Error"
                oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayMessage(strMessage, strMessageTitle)
            End Try
        Else
            If blnVerboseMode Then
                strMessage = "Problem Reading " & strFileSpec
                strMessageTitle = "File?"
                oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayMessage(strMessage, strMessageTitle)
            End If
        End If

        Return strText
    End Function
#End Region

#Region "Save Files Methods"
    ''' <summary>
    ''' Writes strText with File.CreateText, which creates or truncates the file. An existing file
    ''' is overwritten only when the answer is Yes or prompting is off. A No or Cancel answer
    ''' returns False without any message. An empty spec shows an error and returns False.
    ''' </summary>
    Public Function SaveTXTFileToDisk(strFileSpec As String, strText As String, Optional blnPromptToOverwrite As Boolean = True) As Boolean
        Dim blnFileSaved As Boolean = False
        Dim blnFileExists As Boolean = False
        Dim blnUserAbortSave As Boolean = False
        Dim blnOkToSaveFile As Boolean = False
        Dim strMessage As String, strMessageTitle As String

        If Len(strFileSpec) > 0 Then
            If oHcs.GetObj(EvteVanCS.enuObjectHandle.ohFS).FileExists(strFileSpec) Then
                ' Defaults to Yes so that, with prompting off, an existing file is overwritten
                ' without asking.
                Dim dlgAns As DialogResult = System.Windows.Forms.DialogResult.Yes

                strMessage = strFileSpec & " File already exists.  Overwrite?"
                strMessageTitle = "Question"

                If blnPromptToOverwrite Then
                    dlgAns = oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayQuestionWithCancel(strMessage, strMessageTitle)
                End If

                If dlgAns = System.Windows.Forms.DialogResult.Yes Then
                    blnOkToSaveFile = True
                    blnFileExists = True
                End If
            Else
                blnOkToSaveFile = True
                blnUserAbortSave = True
            End If
        Else
            strMessage = "No File Specified. Aborting Save."
            strMessageTitle = "Error"
            oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayMessage(strMessage, strMessageTitle)
        End If

        ' Any failure to create or write the file is reported and leaves the result False.
        If blnOkToSaveFile Then
            Try
                Dim oSW As StreamWriter = System.IO.File.CreateText(strFileSpec)
                oSW.Write(strText)
                oSW.Close()
                blnFileSaved = True
            Catch
                strMessage = "Problem Writing " & strFileSpec
                strMessageTitle = "Error"
                oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayMessage(strMessage, strMessageTitle)
            End Try
        End If

        Return blnFileSaved
    End Function
#End Region

#Region "Delete Files Methods"
    ''' <summary>
    ''' Deletes the files directly inside strFolder, not in subfolders, optionally only those
    ''' matching strFilter. It stops at the first failed delete, and files already deleted stay
    ''' deleted. The result is True when no delete failed, including when nothing matched. The wait
    ''' cursor and the status bar text are restored at the end.
    ''' </summary>
    Public Function DeleteFilesInFolder(strFolder As String, Optional strFilter As String = "", Optional ByRef sbrStatus As StatusBar = Nothing) As Boolean
        Dim blnAllFilesDeleted As Boolean = True
        Dim blnFilesMatchingExtensionDeleted As Boolean = True
        Dim oDirInfo As New IO.DirectoryInfo(strFolder)
        Dim oFileInfo As IO.FileInfo
        Dim strFileSpec As String, strFileExtension As String
        Dim strOriginalStatusBarText As String = ""

        ' Saves the caller's status text so it can be put back after the per-file "Deleting"
        ' messages.
        If Not (sbrStatus Is Nothing) Then strOriginalStatusBarText = sbrStatus.Text
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        For Each oFileInfo In oDirInfo.GetFiles()
            strFileSpec = oFileInfo.FullName
            ' Collapses doubled backslashes; the cleaned spec is used only to read the extension,
            ' while the delete itself uses oFileInfo.
            If strFileSpec.IndexOf("\\") > -1 Then strFileSpec = strFileSpec.Replace("\\", "\")
            blnFilesMatchingExtensionDeleted = True
            ' An empty filter leaves the flag True, so every file in the folder is deleted.
            If strFilter.Length > 0 Then
                ' The extension with its dot (".txt") must equal the filter, ignoring case, for
                ' the file to be deleted.
                strFileExtension = UCase(oHcs.GetObj(EvteVanCS.enuObjectHandle.ohFS).GetExtNameFromPath(strFileSpec))
                If strFileExtension <> UCase(strFilter) Then
                    blnFilesMatchingExtensionDeleted = False
                End If
            End If
            If blnFilesMatchingExtensionDeleted Then
                Try
                    If Not (sbrStatus Is Nothing) Then sbrStatus.Text = "Deleting " & oFileInfo.Name & " . . ."
                    oFileInfo.Delete()
                Catch oEx As Exception
                    blnAllFilesDeleted = False
                    oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayError(oEx)
                    oHcs.GetObj(EvteVanCS.enuObjectHandle.ohMsg).DisplayMessage("Files not deleted. Aborting . . .", "Message")
                    ' Aborts the loop on the first error after reporting it, so later files are
                    ' not attempted.
                    Exit For
                Finally

                End Try
            End If
        Next

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        If Not (sbrStatus Is Nothing) Then sbrStatus.Text = strOriginalStatusBarText

        Return blnAllFilesDeleted
    End Function
#End Region

#Region "Object Properties"
    ''' <summary>
    ''' Handle set for this project's objects; only FindFileSpecsWithMatchingExtension reads it, to
    ''' reach the progress bar form.
    ''' </summary>
    Public Property oHvb As QuaneNex_ObjectHandles
        Get
            Return mvarP_oObjectHandles_vb
        End Get
        Set(value As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles_vb = value
        End Set
    End Property
    ''' <summary>
    ''' Handle set used for the message object and the file-system helper; every error and prompt
    ''' path dereferences it, so it must be set first.
    ''' </summary>
    Public Property oHcs As EvteVanCS.EvteVanCS_ObjectHandles
        Get
            Return mvarP_oObjectHandles_cs
        End Get
        Set(value As EvteVanCS.EvteVanCS_ObjectHandles)
            mvarP_oObjectHandles_cs = value
        End Set
    End Property
#End Region

End Class
#End Region
