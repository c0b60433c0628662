Option Explicit On

''' <summary>
''' Holds one message record as public string fields and moves it to and from a binary file of fixed
''' 3000-byte records. The order of use is AssignFileSpec (or set P_strFileSpec), OpenMOTDFile,
''' ReadMOTDRecord or WriteMOTDRecord, and then CloseMOTDFile.
''' </summary>
Public Class clsQuaneNex_MessageOfTheDayFileIO
    Public strRecordType As String
    Public strStatus As String
    Public strMOTDenum As String
    Public strSOTDenum As String
    Public strDay As String
    Public strMainBookName As String
    Public strSubBookName As String
    Public strMainBookAuthorLastName As String
    Public strMainBookAuthorFirstName As String
    Public strMainBookAuthorMiddleName As String
    Public strMainBookRefPageNumber As String
    Public strSubBookRefStartingChapNumber As String
    Public strSubBookRefEndingChapNumber As String
    Public strSubBookRefStartingVerseNumber As String
    Public strSubBookRefEndingVerseNumber As String
    Public strMessageText As String
    Public strDateMonth As String
    Public strDateDay As String
    Public strDateYear1 As String
    Public strDateYear2 As String
    Public strDateBCAD As String         ' <----------------------- Date = "[ 6 ][  1 ][ 2010 ][ 2010 ][B.C.]"  <------------------------ could be the data format for this field
    Public strVoiceOf As String
    Public strSpeakingTo As String
    Public strSpeakingFor As String
    Public strCommentary As String
    Public strPlace As String
    Public strUnused As String            ' fill out rest of record good idea not to add new record field here since MOTD file is so large already

    Public eWriteMode As enuWriteMode

    ''' <summary>
    ''' This is the record length in bytes. ReadMOTDRecord and WriteMOTDRecord also use the literal
    ''' 3000 in their seeks and transfers, so changing this value means changing those and the field
    ''' offsets too.
    ''' </summary>
    Private Const ci16RcNoSize As Short = 3000
    Private oReader As System.IO.BinaryReader
    Private oWriter As System.IO.BinaryWriter
    Private oStream As System.IO.FileStream
    ''' <summary>
    ''' One buffer is shared by reads and writes, indexed 0 to 2999.
    ''' </summary>
    Private abytRecord(ci16RcNoSize - 1) As Byte

    Private eMOTD As enuMessageOfTheDaySelection
    Private eSOTD As enuScriptureOfTheDaySelection
    Private eFWSW As enuPelbeNoSoftwarePackage

    Private mvarP_strFileSpec As String = ""
    Private mvarP_oObjectHandles_cs As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
    Private mvarP_oObjectHandles_vb As QuaneNex_ObjectHandles
    '----------------------------------------------------------
    '   Method: Public Sub New()
    '           Create the record buffer and intialize variables
    '---------------------------------------------------------
    Public Sub New()

        Initialization()

    End Sub
    '----------------------------------------------------------
    '   Method: Public Sub Initialization()
    '           Intialize variables
    '   Called by:      Calling program
    '---------------------------------------------------------
    Public Sub Initialization()

        InitMOTDRecord()

    End Sub
    '----------------------------------------------------------
    '   Method: Private Sub InitMOTDRecord()
    '           Intialize record variables
    '   Called by:      Initialization
    '---------------------------------------------------------
    Private Sub InitMOTDRecord()

        strRecordType = ""              'start here
        strStatus = ""
        strMOTDenum = ""
        strSOTDenum = ""               ' <-------------------- blank means not one of the 27 SOTD books
        strDay = ""
        strMainBookName = ""               ' Holy Bible  <------------------------ use for MOTD
        strSubBookName = ""                ' Genesis <------------------------ use for MOTD
        strMainBookAuthorLastName = ""               ' <------------------------ use for MOTD but may index the books by Author.  Could also be misc materials with no book.
        strMainBookAuthorFirstName = ""
        strMainBookAuthorMiddleName = ""
        strMainBookRefPageNumber = ""                ' <------------------------ use for MOTD book page numbers, each main book has key page numbers which links to key ref.
        strSubBookRefStartingChapNumber = ""                   ' <------------------------ use for SOTD biblical or spiritual reference.  
        strSubBookRefEndingChapNumber = ""                   ' <------------------------ use for SOTD biblical or spiritual reference.
        strSubBookRefStartingVerseNumber = ""                 ' <------------------------ use for SOTD biblical or spiritual reference.
        strSubBookRefEndingVerseNumber = ""                   ' <------------------------ use for SOTD biblical or spiritual reference.  
        strMessageText = ""                    ' Endued With Power at Pentecost <------------------------ use for MOTD but SOTD will use reference index to read the Scripture.
        strDateMonth = ""                          ' [ 6 ] <------------------------ use for MOTD/ SOTD
        strDateDay = ""                             ' [  1 ] <------------------------ use for MOTD/ SOTD
        strDateYear1 = ""                            ' [ 2010 ] <------------------------ use for MOTD/ SOTD
        strDateYear2 = ""                            ' [ 2010 ] <------------------------ use for MOTD/ SOTD
        strDateBCAD = ""       ' <------------------------ use for MOTD/ SOTD
        '        Date = "[ 6 ][  1 ][ 2010 ][ 2010 ][B.C.]"  <------------------------ could be the data format for this field

        strVoiceOf = ""              '  "Joyce Meyer" <----------------- slipped for the Message of the Day
        strSpeakingTo = ""             '  says <----------------- slipped for the Message of the Day
        strSpeakingFor = ""            '  "Understand that in this great church age of the Holy Spirit you need a reinforcement for that God inside you." <----------------- slipped for the Message of the Day  <------------------------ code message segment/section identifier
        strCommentary = ""                 ' The importance and reliability of God’s Word in this day and age cannot be emphasized too strongly.   Teach you frequently how much God expects to achieve in your life is much more than you think he can.     <----------------- slipped for the Message of the Day  <------------------------ code message segment/section identifier
        strPlace = ""                  ' "Daily Bread, 6-10 February ©1998 by Joyce Meyer through Harrison House, Inc." <----------------- slipped for the Message of the Day
        strUnused = ""



    End Sub

    '----------------------------------------------------------
    '   Method: Public Sub AssignFileSpec
    '           If the code requires multiple MOTD files,
    '           then you can build the specific MOTD file spec 
    '           based on language, MOTD, SOTD, day or year or anything else
    '           and assign that file spec to mvarP_strFileSpec
    '           before opening.  The file spec will change each time 
    '           the AssignFileSpec method is called and then the 
    '           MOTD file is Opened and closed.
    '
    '   Called by:  Calling program
    '---------------------------------------------------------
    Public Sub AssignFileSpec(ByVal eM As enuMessageOfTheDaySelection, ByVal eS As enuScriptureOfTheDaySelection,
                              ByVal eP As enuPelbeNoSoftwarePackage)
        Dim strFolderSpec As String
        Dim strFolderSpec2 As String
        Dim strFileSpec As String
        strFolderSpec = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\" & Fw_strSoftwareCompany & "\" & Fw_strMOTD
        strFolderSpec2 = Fw_strPelbeNoMOTDFolder & "\" & Fw_strMOTD
        strFileSpec = ""

        ' oHcs must be assigned before this call. The folder is created if missing, so the later
        ' open can create the file inside it.
        If (oHcs.GetObj(EvteVan.EvteVanCS.enuObjectHandle.ohFileMethods).DirectoryExists(strFolderSpec2) = False) Then
            oHcs.GetObj(EvteVan.EvteVanCS.enuObjectHandle.ohFileMethods).CreateDirectory(strFolderSpec2)
        End If

        Dim i16MOTD, i16SOTD, i16FSP As Int16

        eMOTD = eM
        eSOTD = eS
        eFWSW = eP
        i16MOTD = CType(eMOTD, Int16)
        i16SOTD = CType(eSOTD, Int16)
        i16FSP = CType(eFWSW, Int16)
        ' A scripture selection with SOTD 0, or a software tip with package 0, matches no branch,
        ' so the spec is left as an empty string.
        If (i16SOTD > 0) And (eMOTD = enuMessageOfTheDaySelection.motdScripture) Then
            ' The format "0#" pads each number to two digits, so enum values 3 and 5 give
            ' "MOTD0305.Fw".
            strFileSpec = strFolderSpec2 & "\MOTD" & Format(i16MOTD, "0#") & Format(i16SOTD, "0#") & ".Fw"       ' For now just use SOTD for creating primary MOTD index record
        ElseIf (i16FSP > 0) And (eMOTD = enuMessageOfTheDaySelection.motdSoftwareTip) Then
            strFileSpec = strFolderSpec2 & "\MOTD" & Format(i16MOTD, "0#") & Format(i16FSP, "0#") & ".Fw"
        ElseIf (eMOTD <> enuMessageOfTheDaySelection.motdScripture) And (eMOTD <> enuMessageOfTheDaySelection.motdSoftwareTip) Then
            strFileSpec = strFolderSpec2 & "\MOTD" & Format(i16MOTD, "0#") & ".Fw"
        End If

        mvarP_strFileSpec = strFileSpec        ' replace this as spec before opening file

    End Sub

    '----------------------------------------------------------
    '   Method: Public Function OpenMOTDFile() as Boolean
    '           Open the MOTD binary file for read only
    '   Called By: Calling program
    '---------------------------------------------------------
    Public Function OpenMOTDFile() As Boolean
        Dim blnMOTDFileOpened As Boolean
        blnMOTDFileOpened = False
        Try
            ' OpenOrCreate creates a missing file empty, so a new file reports zero records. While
            ' the file is open, other processes may read it but not write it. The buffer size
            ' equals one record.
            oStream = New System.IO.FileStream(mvarP_strFileSpec, IO.FileMode.OpenOrCreate, Security.AccessControl.FileSystemRights.Modify, IO.FileShare.Read, ci16RcNoSize, IO.FileOptions.RandomAccess)
            ' The reader and writer share one stream and its position, which is why every read and
            ' write seeks first.
            oReader = New System.IO.BinaryReader(oStream)
            oWriter = New System.IO.BinaryWriter(oStream)
            blnMOTDFileOpened = True
        Catch eFileNotFound As System.IO.FileNotFoundException
            MessageBox.Show(eFileNotFound.ToString)
            ' Nothing marks the file as closed for IsMOTDFileOpen. Failures show a message and
            ' return False instead of throwing.
            oStream = Nothing
        Catch eIO As System.IO.IOException
            MessageBox.Show(eIO.ToString)
            oStream = Nothing
        Catch e As Exception
            MessageBox.Show(e.ToString)
            oStream = Nothing
        Finally
        End Try
        Return blnMOTDFileOpened
    End Function
    '----------------------------------------------------------
    '   Method: Public Function ReadMOTDRecord(ByVal lngRcNo As Long) as Boolean
    '           Get a record from MOTD file
    '           Each record is 3000 bytes.   This lets us read specific records in the file.
    '           Most viewers can only read one record at a time.
    '   Called By: Calling program
    '---------------------------------------------------------
    Public Function ReadMOTDRecord(ByVal lngRcNo As Long) As Boolean
        Dim lngRcSeekPos As Long
        Dim nSize As Int16 = 0
        Dim blnDataReady As Boolean
        blnDataReady = False
        ' Fields are cleared first, so after a False return they are blank rather than left over
        ' from the previous record.
        InitMOTDRecord()

        ' Record numbers are 1-based. A number below 1 returns False without touching the file.
        If lngRcNo < 1 Then
            ' error cannot have record num < 1.  Return error so program can indicate an erro to user or server ro what.....
        Else
            Try
                ' Record 3 starts at byte 6000.
                lngRcSeekPos = (3000 * (lngRcNo - 1))
                oReader.BaseStream.Seek(lngRcSeekPos, IO.SeekOrigin.Begin)
                ' A record past the end of the file reads no bytes and returns False.
                If oReader.Read(abytRecord, 0, 3000) = 0 Then Return False ' Put record into the byte array
                ' Offsets are inclusive start and end bytes. They must stay identical to the ones
                ' in WriteMOTDRecord.
                strRecordType = BytesToString(abytRecord, 0, 0)  ' "R"
                strStatus = BytesToString(abytRecord, 1, 1)

                strMOTDenum = BytesToString(abytRecord, 2, 2)
                strSOTDenum = BytesToString(abytRecord, 3, 3)
                strDay = BytesToString(abytRecord, 4, 6)

                strMainBookName = BytesToString(abytRecord, 7, 66)
                strSubBookName = BytesToString(abytRecord, 67, 96)

                strMainBookAuthorLastName = BytesToString(abytRecord, 97, 116)
                strMainBookAuthorFirstName = BytesToString(abytRecord, 117, 136)
                strMainBookAuthorMiddleName = BytesToString(abytRecord, 137, 156)

                strMainBookRefPageNumber = BytesToString(abytRecord, 157, 161)

                strSubBookRefStartingChapNumber = BytesToString(abytRecord, 162, 165)
                strSubBookRefEndingChapNumber = BytesToString(abytRecord, 166, 169)
                strSubBookRefStartingVerseNumber = BytesToString(abytRecord, 170, 172)
                strSubBookRefEndingVerseNumber = BytesToString(abytRecord, 173, 175)

                ' The message text field spans 2224 bytes.
                strMessageText = BytesToString(abytRecord, 176, 2399)
                strDateMonth = BytesToString(abytRecord, 2400, 2401)
                strDateDay = BytesToString(abytRecord, 2402, 2403)
                strDateYear1 = BytesToString(abytRecord, 2404, 2407)
                strDateYear2 = BytesToString(abytRecord, 2408, 2411)
                strDateBCAD = BytesToString(abytRecord, 2412, 2413)

                strVoiceOf = BytesToString(abytRecord, 2414, 2433)
                strSpeakingTo = BytesToString(abytRecord, 2434, 2453)
                strSpeakingFor = BytesToString(abytRecord, 2454, 2473)

                strCommentary = BytesToString(abytRecord, 2474, 2773)
                strPlace = BytesToString(abytRecord, 2774, 2873)
                strUnused = BytesToString(abytRecord, 2874, 2999)
                blnDataReady = True
            Catch eSerialize As System.Runtime.Serialization.SerializationException
                MessageBox.Show(eSerialize.ToString)
            Catch e As System.FormatException
                MessageBox.Show(e.ToString)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            Finally
            End Try
        End If
        Return blnDataReady
    End Function
    '----------------------------------------------------------
    '   Method: Public Function WriteMOTDRecord(ByVal lngRcNo as Long)
    ' --------------------------------------------------------------

    Public Function WriteMOTDRecord(ByVal lngRcNo As Long) As Boolean
        Dim bSuccess As Boolean
        bSuccess = False
        Dim lngRcSeekPos As Long

        Try
            ' Record n is written at byte 3000*(n-1). A number one past the last record appends,
            ' and a number further out extends the file.
            lngRcSeekPos = (3000 * (lngRcNo - 1))
            oWriter.BaseStream.Seek(lngRcSeekPos, IO.SeekOrigin.Begin)
            ' The ranges below run without gaps from byte 0 to 2999, so every byte of the buffer
            ' is overwritten and nothing from a previously read record is carried into this write.
            StringToBytes(abytRecord, 0, 0, strRecordType)

            ' The stored status comes from eWriteMode, not from the caller's strStatus, and the
            ' public field is overwritten as well. Modes not listed write "A".
            Select Case eWriteMode
                Case enuWriteMode.wmAdding
                    strStatus = "I"
                Case enuWriteMode.wmUpdating
                    strStatus = "A"
                Case enuWriteMode.wmDeleting
                    strStatus = "D"
                Case Else
                    strStatus = "A"
            End Select
            StringToBytes(abytRecord, 1, 1, strStatus)

            StringToBytes(abytRecord, 2, 2, strMOTDenum)
            StringToBytes(abytRecord, 3, 3, strSOTDenum)
            StringToBytes(abytRecord, 4, 6, strDay)

            StringToBytes(abytRecord, 7, 66, strMainBookName)
            StringToBytes(abytRecord, 67, 96, strSubBookName)

            StringToBytes(abytRecord, 97, 116, strMainBookAuthorLastName)
            StringToBytes(abytRecord, 117, 136, strMainBookAuthorFirstName)
            StringToBytes(abytRecord, 137, 156, strMainBookAuthorMiddleName)

            StringToBytes(abytRecord, 157, 161, strMainBookRefPageNumber)

            StringToBytes(abytRecord, 162, 165, strSubBookRefStartingChapNumber)
            StringToBytes(abytRecord, 166, 169, strSubBookRefEndingChapNumber)
            StringToBytes(abytRecord, 170, 172, strSubBookRefStartingVerseNumber)
            StringToBytes(abytRecord, 173, 175, strSubBookRefEndingVerseNumber)

            StringToBytes(abytRecord, 176, 2399, strMessageText)
            StringToBytes(abytRecord, 2400, 2401, strDateMonth)
            StringToBytes(abytRecord, 2402, 2403, strDateDay)
            StringToBytes(abytRecord, 2404, 2407, strDateYear1)
            StringToBytes(abytRecord, 2408, 2411, strDateYear2)
            StringToBytes(abytRecord, 2412, 2413, strDateBCAD)

            StringToBytes(abytRecord, 2414, 2433, strVoiceOf)
            StringToBytes(abytRecord, 2434, 2453, strSpeakingTo)
            StringToBytes(abytRecord, 2454, 2473, strSpeakingFor)

            StringToBytes(abytRecord, 2474, 2773, strCommentary)
            StringToBytes(abytRecord, 2774, 2873, strPlace)
            StringToBytes(abytRecord, 2874, 2999, strUnused)

            ' The bytes may stay in the stream buffer until CloseMOTDFile closes the stream.
            oWriter.Write(abytRecord, 0, 3000)
            bSuccess = True
        Catch eSerialize As System.Runtime.Serialization.SerializationException
            MessageBox.Show(eSerialize.ToString)
        Catch e As System.FormatException
            MessageBox.Show(e.ToString)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally
        End Try

        Return bSuccess
    End Function

    Public Function CloseMOTDFile() As Boolean
        Dim bSuccess As Boolean
        bSuccess = False

        ' 192 check if file is open  
        If IsMOTDFileOpen() = True Then
            Try
                oStream.Close()
                oReader = Nothing
                oWriter = Nothing

                bSuccess = True
            Catch eIO As System.IO.IOException
                MessageBox.Show(eIO.ToString)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            Finally
                ' The reference is cleared even when Close throws, so the object reports closed
                ' afterwards.
                oStream = Nothing
            End Try
        Else

            ' Closing a file that is not open counts as success.
            bSuccess = True
        End If

        Return bSuccess

    End Function

    Public Function IsMOTDFileOpen() As Boolean

        Dim bSuccess As Boolean

        bSuccess = False

        ' Only the reference is checked, so a stream closed by other means still counts as open.
        If Not oStream Is Nothing Then
            bSuccess = True
        End If

        Return bSuccess


    End Function

    ''' <summary>
    ''' Each byte becomes the character that Asc gave that code when it was written. Trim removes
    ''' the space padding written by StringToBytes, so leading and trailing spaces in a stored value
    ''' are not preserved.
    ''' </summary>
    Private Function BytesToString(ByVal abyt() As Byte, ByVal i16StartPos As Short, ByVal i16EndPos As Short) As String
        Dim strValue As String
        strValue = ""
        For i16 As Short = i16StartPos To i16EndPos

            strValue += Chr(abytRecord(i16))

        Next i16

        Return strValue.Trim
    End Function

    Private Sub StringToBytes(ByRef abyt() As Byte, ByVal i16StartPos As Short, ByVal i16EndPos As Short, ByVal strFieldValue As String)
        ' The value is padded with spaces to the field width, and only that many characters are
        ' copied, so longer values are cut off. For example, "42" in the 5-byte field 157 to 161
        ' is stored as "42   ".
        strFieldValue = strFieldValue.PadRight((i16EndPos - i16StartPos) + 1)

        For i16 As Short = i16StartPos To i16EndPos
            'Copy to the byte array
            abyt(i16) = Asc(strFieldValue.Substring((i16 - i16StartPos), 1))

        Next i16

    End Sub

    '----------------------------------------------------------
    '   Method: Public Function lngHighMOTDRecord() as Long     
    '           Get the current high record num.   
    '           Use this when you need to add a index at the end
    '           of the MOTD file or you want to display or print
    '           all records.
    '- --------------------------------------------------------
    Public Function lngHighMOTDRecord() As Long
        Dim lngFileSize As Long
        lngFileSize = 0
        If oReader Is Nothing = False Then
            ' Seeking to the end moves the shared position. This is harmless because reads and
            ' writes always seek first.
            lngFileSize = oReader.BaseStream.Seek(0, IO.SeekOrigin.End)
        Else
            ' 192 open file .. incase we had an authentication fail then opened
            ' and closed the file.
            If OpenMOTDFile() = True Then
                lngFileSize = oReader.BaseStream.Seek(0, IO.SeekOrigin.End)
                CloseMOTDFile()
            End If

        End If

        ' CLng rounds to the nearest whole number, so a trailing partial record can count as a
        ' whole one. For example, 8000 bytes gives 3 while 7000 bytes gives 2.
        Return CLng(lngFileSize / ci16RcNoSize)

    End Function
    '----------------------------------------------------------
    '   Method: Private Sub Destruction()
    '           Tear down 
    '           Close the file
    '           Release memory
    '---------------------------------------------------------
    Private Sub Destruction()
        ' This only drops references and does not close the stream. CloseMOTDFile is what releases
        ' the file.
        If Not oStream Is Nothing Then
            oStream = Nothing
        End If
        If Not oReader Is Nothing Then
            oReader = Nothing
        End If
        If Not oWriter Is Nothing Then
            oWriter = Nothing
        End If
    End Sub

    Public Property oHvb() As QuaneNex_ObjectHandles
        Get


            oHvb = mvarP_oObjectHandles_vb


        End Get
        Set(ByVal Value As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles_vb = Value


        End Set
    End Property

    Public Property oHcs() As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
        Get


            oHcs = mvarP_oObjectHandles_cs


        End Get
        Set(ByVal Value As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles)
            mvarP_oObjectHandles_cs = Value


        End Set
    End Property

    Public Property P_strFileSpec() As String
        Get


            P_strFileSpec = mvarP_strFileSpec


        End Get
        Set(ByVal Value As String)
            mvarP_strFileSpec = Value


        End Set
    End Property

End Class
