' Persists typed settings in XML files laid out as root, section and key elements, where each key
' element holds its value as XmlConvert text and a Type attribute with the .NET type name. Store
' turns a value into that text according to its runtime type and hands it to WriteXML, which loads
' or creates the file, adds or updates the key and saves it. Retrieve asks ReadXML for the text
' and Type and parses them back; when nothing can be read, it stores the given default so the next
' read finds it. ReadXML deletes a file that fails to parse and sets blnRecommendRetry, which
' Retrieve turns into blnRestartProgram.
Imports System
Imports System.Windows.Forms
Imports System.IO
Imports System.Xml

Partial Public Class QuaneNex_XMLStorage

#Region " Data Variables "
#End Region

#Region "   Store and Retrieve:"
''' <summary> Persistently stores an INI/XML`-format
'''           key/value pair in the XML application
'''           settings file on disk: Returns True
'''           if successful.</summary>
''' <example>
'''           Retrieve a Double value from at
'''           strPath\strComputer.XML file
'''           in a section named strBranch
'''           with a key named "D2" with a default value of 11.2
''' <code>
'''           Dim xml as new QuaneNex_XMLStorage()
'''           Dim dblD2 As Double = CType(xml.Retrieve(strPath, strBranch, "D2", 11.2), Double)</code>
''' <code>
'''           Store a Double value of 11.2 at strPath\strComputer.XML file
'''           in a section named strSection
'''           with a key named strKey</code>
''' <code>
'''           Dim xml as new QuaneNex_XMLStorage()
'''           x2 = xml.Store(strPath, strSection, strKey, dblD2)</code>
'''</example>
    Public Function Store( _
    ByVal strPath As String, _
    ByVal strSection As String, _
    ByVal strKey As String, _
    ByVal objValue As Object) _
    As Boolean

        Dim blnSuccess As Boolean = False
        ' objValue must not be Nothing, because GetType is called on it before blnDontStore or the
        ' type is checked.
        Dim objType As Type = objValue.GetType
        Dim strType As String = objType.ToString
        ' With blnDontStore set, Store reports success without writing anything, so Retrieve still
        ' returns its default instead of showing the store failure message.
        If blnDontStore Then Return True
        ' The match is on the exact full type name, so any type not listed here, enums included,
        ' falls to Case Else and returns False with the file untouched.
        Select Case strType
            Case "System.String"
                blnSuccess = WriteXML(strPath, strSection, strKey, strType, CType(objValue, String))

            Case "System.Boolean", "System.Char", _
                 "System.Byte", "System.SByte"
                ' XmlConvert gives culture-independent text, so True becomes "true" and, in the
                ' cases below, a Double 11.2 becomes "11.2"; the matching XmlConvert parser in
                ' Retrieve reads that text back.
                blnSuccess = WriteXML(strPath, strSection, strKey, strType, XmlConvert.ToString(objValue))

            Case "System.UInt16", "System.UInt32", "System.UInt64", _
                "System.Int16", "System.Int32", "System.Int64"
                blnSuccess = WriteXML(strPath, strSection, strKey, strType, XmlConvert.ToString(objValue))

            Case "System.Single", "System.Decimal", "System.Double"
                blnSuccess = WriteXML(strPath, strSection, strKey, strType, XmlConvert.ToString(objValue))

            Case "System.DateTime"
                blnSuccess = WriteXML(strPath, strSection, strKey, strType, XmlConvert.ToString(objValue))


            Case "System.Char[]" ' char array, not array of char -> string
                Dim strA As String = ""
                Dim i16 As Int16
                ' The array is copied into a string one character at a time, and Retrieve rebuilds
                ' a Char array from that string under the same type name.
                For i16 = 1 To Len(objValue)
                    strA &= Mid(CType(objValue, String), i16, 1)
                Next
                blnSuccess = WriteXML(strPath, strSection, strKey, strType, strA)

            Case Else
                blnSuccess = False
        End Select

        Return blnSuccess
    End Function
    ''' <summary> Write values to an XML file on disk: 
    '''           Returns true if successful.</summary>
    '''<example>
    ''' Example 1 XML file for Host Environment
    '''<code>
    ''' <Simplo>
    '''      <SystemInformation>
    '''          <NumberOfScreens Type="System.Int16">1</NumberOfScreens>
    '''        <TotalX>1280</TotalX>
    '''        <TotalY>1024</TotalY>
    '''        <WorkingX>1280</WorkingX>
    '''        <WorkingY>1024</WorkingY>
    '''    </SystemInformation>
    '''</Simplo></code>
    '''</example> 
    Private Function WriteXML( _
        ByVal strPath As String, _
        ByVal strSection As String, ByVal strKey As String, _
        ByVal strType As String, _
        ByVal strValue As String) As Boolean

        Dim xmlDoc1 As New System.Xml.XmlDocument
        Dim xmlBranch_1 As System.Xml.XmlElement = Nothing
        Dim xmlBranch As System.Xml.XmlElement = Nothing
        Dim xmlLeaf As System.Xml.XmlElement = Nothing

        Dim objFinfo As New FileInfo(strPath)
        ' A path without an extension gets ".XML" appended, so "Host" and "Host.XML" name the same
        ' file; ReadXML applies the same rule, so reads and writes agree on the file.
        If objFinfo.Extension = "" Then ' Enables file.xml more than 2 letters
            strPath &= ".XML"
            objFinfo = Nothing
            objFinfo = New FileInfo(strPath)
        End If

        Dim blnDocHasBeenChanged As Boolean = False
        If objFinfo.Exists Then
            Try
                xmlDoc1.LoadXml(File.ReadAllText(strPath))

            Catch objException As XmlException
                ' A file that does not parse is left as it is and nothing is stored.
                MsgBox(objException.ToString)
                Return False
            End Try
            xmlBranch_1 = xmlDoc1.DocumentElement
            Try
                ' The "//" prefix matches the first element with the section name at any depth, so
                ' a deeper element with that name is used rather than a new section being made.
                xmlBranch = CType( _
                    xmlBranch_1.SelectSingleNode("//" & strSection) _
                    , System.Xml.XmlElement)
            Catch objException As Xml.XPath.XPathException
                ' If the section name is not a valid XPath expression, the message is shown and
                ' xmlBranch stays Nothing, so the code goes on to the branch that creates the
                ' section.
                MsgBox(objException.ToString)
            End Try
            If Not xmlBranch Is Nothing Then  'Does the Section exist?
                Try
                    xmlLeaf = CType( _
                        xmlBranch.SelectSingleNode(strKey) _
                        , System.Xml.XmlElement)
                Catch objException As Xml.XPath.XPathException
                    MsgBox(objException.ToString)
                End Try
                ' A missing key is added with its value and Type, and an existing key has both
                ' overwritten, so a stored value can change its type between writes.
                If xmlLeaf Is Nothing Then
                    xmlLeaf = xmlDoc1.CreateElement(strKey)
                    xmlLeaf.InnerText = strValue
                    xmlLeaf.SetAttribute("Type", strType)
                    xmlBranch.AppendChild(xmlLeaf)
                    blnDocHasBeenChanged = True


                Else
                    xmlLeaf.InnerText = strValue
                    xmlLeaf.SetAttribute("Type", strType)
                    blnDocHasBeenChanged = True


                End If
            Else
                'Gaat NOG fout bij Leegmaken Revision_History.XML
                'Geen error bij eerste keer
                xmlBranch = xmlDoc1.CreateElement(strSection)
                ' The new section becomes the root's last child, which is why the key is then
                ' attached through LastChild.
                xmlBranch_1.AppendChild(xmlBranch)
                xmlLeaf = xmlDoc1.CreateElement(strKey)
                xmlLeaf.InnerText = strValue
                xmlLeaf.SetAttribute("Type", strType)

                xmlBranch_1.LastChild.AppendChild(xmlLeaf)
                blnDocHasBeenChanged = True
            End If

        Else ' Create a private settings XML file
            Dim strDir As String = Path.GetDirectoryName(strPath)
            ' Any missing folders on the path are created before the file is written.
            If strDir.Length > 0 AndAlso Not Directory.Exists(strDir) Then Directory.CreateDirectory(strDir)
            Dim strBase As String = Path.GetFileNameWithoutExtension(strPath)
            ' The root element is named after the file, and an XML name cannot start with a digit,
            ' so a leading digit gets an "X": "42" becomes "X42", and "7 Days" becomes "X7 Days"
            ' and then "X7_Days" once spaces are replaced.
            If IsNumeric(strBase) Then
                strBase = "X" & strBase
            Else
                If strBase.Length > 1 Then
                    Dim firstChar As String = strBase.Remove(1)
                    If IsNumeric(firstChar) Then
                        strBase = "X" & strBase
                    End If
                End If
            End If
            strBase = strBase.Replace(" ", "_")
            ' The new document holds only this root, one section and one key until later calls add
            ' more.
            xmlDoc1.LoadXml("<" & strBase & "></" & strBase & ">")
            xmlBranch_1 = xmlDoc1.DocumentElement
            xmlBranch = xmlDoc1.CreateElement(strSection)
            xmlBranch_1.AppendChild(xmlBranch)
            xmlLeaf = xmlDoc1.CreateElement(strKey)
            xmlLeaf.InnerText = strValue
            xmlLeaf.SetAttribute("Type", strType)
            xmlBranch_1.LastChild.AppendChild(xmlLeaf)
            blnDocHasBeenChanged = True
        End If
        'Save if the document has been changed
        If blnDocHasBeenChanged Then
            ' blnDocHasBeenChanged doubles as the result: it is cleared when Save fails, so the
            ' caller gets False and no echo happens.
            Try
                xmlDoc1.Save(strPath)
            Catch objException As UnauthorizedAccessException
                MsgBox("UnauthorizedAccessException" & vbCrLf & objException.ToString)
                blnDocHasBeenChanged = False
            Catch objException As Exception
                MsgBox(objException.ToString)
                blnDocHasBeenChanged = False
            End Try


        End If
        If blnDocHasBeenChanged Then
            If P_blnVerbose Then
                xmlDoc1.WriteTo(XMLwtr)
                XMLwtr.Flush()
            End If
        End If

        Return blnDocHasBeenChanged
    End Function

    Public Function Retrieve( _
    ByVal strPath As String, _
    ByVal strSection As String, ByVal strKey As String, _
    ByVal objDefaultValue As Object) _
    As Object
        Dim strValue As String = ""
        Dim strType As String = ""
        ' ReadXML fills strType and strValue through its ByRef parameters, and both stay empty
        ' when it returns False.
        Dim blnSuccess As Boolean = ReadXML(strPath, strSection, strKey, strType, strValue)
        If blnSuccess Then
            ' The Type attribute written by Store picks the parser, so a value comes back as the
            ' type it was stored with; an unlisted or absent Type falls to Case Else and yields
            ' objDefaultValue.
            Select Case strType
                Case "System.String"
                    Return strValue

                Case "System.Int32"
                    Return XmlConvert.ToInt32(strValue)

                Case "System.Boolean"
                    Return XmlConvert.ToBoolean(strValue)

                Case "System.Char"
                    Return XmlConvert.ToChar(strValue)

                Case "System.SByte"
                    Return XmlConvert.ToSByte(strValue)

                Case "System.Byte"
                    ' The XmlConvert parsers throw FormatException or OverflowException when the
                    ' text does not fit the stored type, such as "300" under System.Byte, and that
                    ' exception passes on to the caller.
                    Return XmlConvert.ToByte(strValue)

                Case "System.Int16"
                    Return XmlConvert.ToInt16(strValue)

                Case "System.Int64"
                    Return XmlConvert.ToInt64(strValue)

                Case "System.UInt16"
                    Return XmlConvert.ToUInt16(strValue)

                Case "System.UInt32"
                    Return XmlConvert.ToUInt32(strValue)

                Case "System.UInt64"
                    Return XmlConvert.ToUInt64(strValue)

                Case "System.Single"
                    Return XmlConvert.ToSingle(strValue)

                Case "System.Double"
                    Return XmlConvert.ToDouble(strValue)

                Case "System.Decimal"
                    Return XmlConvert.ToDecimal(strValue)

                Case "System.DateTime"
                    ' Local mode converts the stored time to local time, so a value written with
                    ' an offset comes back as the local clock time.
                    Return XmlConvert.ToDateTime(strValue, _
                     XmlDateTimeSerializationMode.Local)

                Case "System.Char[]" ' char is not string > use array->string
                    Dim i As Int16
                    Dim strA() As Char
                    ' The array is sized to the string length, so "abc" gives three elements 'a',
                    ' 'b' and 'c', filled from the 1-based Mid positions.
                    ReDim strA(Len(strValue) - 1)
                    For i = 1 To Len(strValue)
                        strA(i - 1) = Mid(strValue, i, 1)
                    Next
                    Return strA

                Case Else ' Type is not supported - add Case: to select type
                    Return objDefaultValue
            End Select
        Else 'blnSuccess = Failure = True Then 
            'Default value because can't be read
            If blnRecommendRetry Then
                blnRestartProgram = True
                Return Nothing
            End If

            If objDefaultValue IsNot Nothing Then ' Check for nothing
                ' The default is written back so the next Retrieve reads it from the file; for
                ' example, a first read of "D2" with default 11.2 creates that key with Type
                ' System.Double and returns 11.2.
                If Store(strPath, strSection, strKey, objDefaultValue) Then 'Soms oscilleert HostEnvironmentType = True
                    Return objDefaultValue
                Else
                    MessageBox.Show("Can't store objDefaultValue.")
                    Return Nothing
                End If
            Else
                ' With no default there is nothing to store, so Nothing is returned without
                ' touching the file.
                Return Nothing
            End If
        End If
    End Function
    ''' <summary> Read values in an XML file: 
    '''           Returns true if successful.</summary>
    ''' <example>strType and strValue receive the stored type and value</example>
    Private Function ReadXML( _
        ByVal strPath As String, _
        ByVal strSection As String, ByVal strKey As String, _
        ByRef strType As String, ByRef strValue As String) As Boolean
        Dim xmlDoc1 As New Xml.XmlDocument
        Dim xmlBranch_1 As Xml.XmlElement
        Dim xmlBranch As Xml.XmlElement
        Dim xmlLeaf As Xml.XmlElement

        Dim objFinfo As New FileInfo(strPath)
        Dim blnSuccess As Boolean = False
        ' The ByRef outputs are cleared first, so a failed read never leaves values from a
        ' previous call in them.
        strType = ""
        strValue = "" 'Reinialiseer waarden

        If objFinfo.Extension = "" Then ' Enables file.xml more than 2 letters
            strPath &= ".XML"
            objFinfo = Nothing
            objFinfo = New FileInfo(strPath)
        End If

        If objFinfo.Exists Then
            Try
                xmlDoc1.LoadXml(File.ReadAllText(strPath))

            Catch objException As XmlException
                ' A file that does not parse is deleted, so the next Store recreates it from
                ' scratch with only the keys written after that.
                objFinfo.Delete()
                MsgBox(objException.ToString & vbCrLf & vbCrLf _
                       & "Default Values will be Set")
                blnRecommendRetry = True
                Exit Function

            Catch objException As System.Xml.XPath.XPathException
                objFinfo.Delete()
                MsgBox(objException.ToString & vbCrLf & vbCrLf _
                       & "Default Values will be Set")
                blnRecommendRetry = True
                Exit Function
            End Try
            xmlBranch_1 = xmlDoc1.DocumentElement
            Try
                ' The lookup mirrors WriteXML: it finds the section anywhere in the document by
                ' name, then the key as a direct child of that section.
                xmlBranch = CType( _
                    xmlBranch_1.SelectSingleNode("//" & strSection) _
                    , System.Xml.XmlElement)


            Catch objException As System.Xml.XPath.XPathException
                MsgBox(objException.ToString)
                Exit Function
            End Try

            If Not xmlBranch Is Nothing Then ' The Section exists
                Try
                    xmlLeaf = CType( _
                        xmlBranch.SelectSingleNode(strKey) _
                        , System.Xml.XmlElement)
                Catch objException As Xml.XPath.XPathException
                    MsgBox(objException.ToString)
                    Exit Function
                End Try
                ' Only a found key element makes the read succeed; a missing file, section or key
                ' returns False without a message, so Retrieve falls back to the default.
                If Not xmlLeaf Is Nothing Then 'An the Key leaf = loaded
                    strValue = xmlLeaf.InnerText
                    strType = xmlLeaf.GetAttribute("Type")
                    blnSuccess = True
                End If
            End If
        End If
        ' The echo runs whether or not the read succeeded, and for a missing file the document is
        ' empty.
        If P_blnVerbose Then
            xmlDoc1.WriteTo(XMLwtr)
            XMLwtr.Flush()
        End If

        Return blnSuccess
    End Function

#End Region

End Class
