Option Strict Off
Option Explicit On

Public Class QuaneNex_Methods

    'Property Variables
    Public blnSuppressBeepPref As Boolean
    Public i16BeepPitchPref As Short
    Public i16BeepDurationPref As Short

    Public Sub New()

        'default to a 300ms duration tone.
        blnSuppressBeepPref = False
        i16BeepPitchPref = 300
        i16BeepDurationPref = 300
    End Sub

    ''' <summary>
    ''' Under Option Strict Off the result of GetObj is late-bound, so callBeep is resolved at run
    ''' time. oHvb must be set before this is called.
    ''' </summary>
    Public Sub SoundBeep()

        If Not blnSuppressBeepPref = True Then
            oHvb.GetObj(enuObjectHandle.ohAPITools).callBeep((i16BeepPitchPref), (i16BeepDurationPref))
        End If
    End Sub

    Public Sub DrawABorder(ByRef oGraphics As System.Drawing.Graphics, _
                    ByVal oPen As System.Drawing.Pen, _
                    ByVal oRectangle As System.Drawing.Rectangle)

        'A thin outline box with no fill - uses a pen.
        oGraphics.DrawRectangle(oPen, oRectangle)

    End Sub

    ''' <summary>
    ''' Under Option Strict Off each Single is converted to Integer with banker's rounding, so 10.5
    ''' becomes 10 and 11.5 becomes 12.
    ''' </summary>
    Public Sub DrawABorderF(ByRef oGraphics As System.Drawing.Graphics, _
                    ByVal oPen As System.Drawing.Pen, _
                    ByVal oRectangleF As System.Drawing.RectangleF)
        Dim oRectangle As Rectangle

        oRectangle.X = oRectangleF.X
        oRectangle.Y = oRectangleF.Y
        oRectangle.Width = oRectangleF.Width
        oRectangle.Height = oRectangleF.Height


        'A thin outline box with no fill - uses a pen.
        DrawABorder(oGraphics, oPen, oRectangle)

    End Sub

    Public Sub FillARectangleF(ByRef oGraphics As System.Drawing.Graphics, _
                ByVal oBrush As System.Drawing.Brush, _
                ByVal oRectangleF As System.Drawing.RectangleF)

        'The purpose of this function is to paint a rectangular space
        'on the graphics object with the brush that is passed - solid
        'color, graduated fill, etc.

        'uses a brush to color in the box.
        oGraphics.FillRectangle(oBrush, oRectangleF)

    End Sub

    Public Sub DrawALine(ByRef oGraphics As System.Drawing.Graphics, _
                    ByVal oPen As System.Drawing.Pen, _
                    ByVal oPoint1 As System.Drawing.Point, _
                    ByVal oPoint2 As System.Drawing.Point)

        oGraphics.DrawLine(oPen, oPoint1, oPoint2)

    End Sub

    Public Sub DrawALineF(ByRef oGraphics As System.Drawing.Graphics, _
                    ByVal oPen As System.Drawing.Pen, _
                    ByVal oPoint1F As System.Drawing.PointF, _
                    ByVal oPoint2F As System.Drawing.PointF)

        oGraphics.DrawLine(oPen, oPoint1F, oPoint2F)

    End Sub

    ''' <summary>
    ''' Lines end at CR and every LF is ignored, so both CRLF and bare-CR text split correctly, but
    ''' LF-only text reads as one line. Blank and non-numeric lines are dropped without notice. Each
    ''' number is padded to at least five digits: "42" becomes "00042" and "123456" stays "123456".
    ''' Returns True only if the loop finishes. The Catch reports through oHcs, so oHcs must be set.
    ''' </summary>
    Public Function RcNoTextToArrayList(ByVal strText As String, ByRef alArrayList As System.Collections.ArrayList) As Boolean

        'This function accepts a list of RCNOS as a string,
        'one RCNO per line. They are loaded into the passed
        'ArrayList, which should be empty.
        'If there is a list in the passed ArrayList, it is
        'cleared first.

        Dim blnSuccess As Boolean = False 'Assume failure.
        Dim i64RcNo As Long
        Dim i16LoopCtr As Short
        Dim strRcNo As String = ""
        Dim chr As Char = Microsoft.VisualBasic.ChrW(0)

        'Clear the output ArrayList
        Call alArrayList.Clear()

        Try

            ' The counter is a Short, so text longer than 32767 characters overflows. The overflow
            ' lands in the Catch and the function returns False.
            For i16LoopCtr = 0 To strText.Length - 1

                chr = strText.Substring(i16LoopCtr, 1)

                If Microsoft.VisualBasic.Asc(chr) = 13 Then
                    'This is a carriage return - the end of this one.
                    strRcNo = strRcNo.Trim
                    If strRcNo.Length > 0 Then
                        'Process it here.
                        If IsNumeric(strRcNo) Then
                            ' Decimal text is rounded, so "12.6" becomes 13. A value outside the
                            ' Long range throws into the Catch.
                            i64RcNo = CLng(strRcNo)
                            strRcNo = Format(i64RcNo, "0000#")
                            Call alArrayList.Add(strRcNo)
                        End If
                        strRcNo = "" 'Clear strRcNo for the next number. 
                    End If


                ElseIf Microsoft.VisualBasic.Asc(chr) = 10 Then
                    'Skip line feeds
                Else
                    'Add the next character to the 
                    'string until we hit a comma.
                    strRcNo = strRcNo & chr

                End If

            Next

            blnSuccess = True

        Catch ex As Exception
            Call oHcs.GetObj(enuObjectHandle.ohHelp).DisplayError(ex)
            strRcNo = "" 'The value that failed is not converted again below.

        End Try


        'Be sure to get the last item in the list.
        If strRcNo.Length > 0 Then
            If IsNumeric(strRcNo) Then
                i64RcNo = CLng(strRcNo)
                strRcNo = Format(i64RcNo, "0000#")
                Call alArrayList.Add(strRcNo)
            End If
        End If

        RcNoTextToArrayList = blnSuccess
    End Function

    ''' <summary>
    ''' Items are joined with CRLF and the last one has no separator, so an empty list gives "". The
    ''' output parses back through RcNoTextToArrayList.
    ''' </summary>
    Public Function ArrayListToRcNoText(ByRef alArrayList As System.Collections.ArrayList) As String

        'This function accepts an ArrayList of RcNoText values and 
        'returns them as a tring of items, separated by CRLF pairs, 
        'suitible for displaying in a TextBox 

        Dim strText As String = ""

        Dim i16LoopCtr As Short
        Dim strRcNo As String = ""

        For i16LoopCtr = 0 To alArrayList.Count - 1

            strRcNo = alArrayList.Item(i16LoopCtr)

            If i16LoopCtr < alArrayList.Count - 1 Then
                strText = strText & strRcNo & vbCrLf
            Else
                strText = strText & strRcNo
            End If

        Next

        ArrayListToRcNoText = strText
    End Function


    ''' <summary>
    ''' A comma ends the first value, which goes to alArrayList1, and a CR ends the second, which
    ''' goes to alArrayList2. Pairs are not kept aligned: "5,\r\n6,7" gives alArrayList1 = 00005,
    ''' 00006 and alArrayList2 = 00007. A second comma on a line also feeds alArrayList1.
    ''' </summary>
    Public Function DoubleRcNoTextToDoubleArrayList(ByVal strText As String, ByRef alArrayList1 As System.Collections.ArrayList, ByRef alArrayList2 As System.Collections.ArrayList) As Boolean

        'This function accepts a list of Comma separated RCNO values as a string,
        'one <RCNO>,<RCNO> pair per line.
        'They are loaded into the passed
        'ArrayLists, which should be empty.
        'If there is a list in the passed ArrayList, it is
        'cleared first.

        Dim blnSuccess As Boolean = False 'Assume failure.
        Dim i64RcNo As Long
        Dim i16LoopCtr As Short
        Dim strRcNo As String = ""
        Dim chr As Char = Microsoft.VisualBasic.ChrW(0)

        'Clear the output ArrayLists
        Call alArrayList1.Clear()
        Call alArrayList2.Clear()

        Try

            For i16LoopCtr = 0 To strText.Length - 1

                chr = strText.Substring(i16LoopCtr, 1)

                If Microsoft.VisualBasic.Asc(chr) = 13 Then
                    'This is a carriage return - the end of the second one.
                    strRcNo = strRcNo.Trim
                    If strRcNo.Length > 0 Then
                        'Process it here.
                        If IsNumeric(strRcNo) Then
                            i64RcNo = CLng(strRcNo)
                            strRcNo = Format(i64RcNo, "0000#")
                            Call alArrayList2.Add(strRcNo) 'Add it to the second ArrayList
                        End If
                        strRcNo = "" 'Clear strRcNo for the next number. 
                    End If


                ElseIf Microsoft.VisualBasic.Asc(chr) = 44 Then
                    'This is a comma - the end of the first one.
                    strRcNo = strRcNo.Trim
                    If strRcNo.Length > 0 Then
                        'Process it here.
                        If IsNumeric(strRcNo) Then
                            i64RcNo = CLng(strRcNo)
                            strRcNo = Format(i64RcNo, "0000#")
                            Call alArrayList1.Add(strRcNo) 'Add it to the first ArrayList
                        End If
                        strRcNo = "" 'Clear strRcNo for the next number. 
                    End If

                ElseIf Microsoft.VisualBasic.Asc(chr) = 10 Then
                    'Skip line feeds
                Else
                    'Add the next character to the 
                    'string until we hit a comma.
                    strRcNo = strRcNo & chr

                End If

            Next

            blnSuccess = True

        Catch ex As Exception
            Call oHcs.GetObj(enuObjectHandle.ohHelp).DisplayError(ex)
            strRcNo = "" 'The value that failed is not converted again below.

        End Try


        'Be sure to get the last item in the list.
        If strRcNo.Length > 0 Then
            If IsNumeric(strRcNo) Then
                i64RcNo = CLng(strRcNo)
                strRcNo = Format(i64RcNo, "0000#")
                Call alArrayList2.Add(strRcNo) 'Add it to the second ArrayList
            End If
        End If

        DoubleRcNoTextToDoubleArrayList = blnSuccess
    End Function

    ''' <summary>
    ''' The loop is driven by the count of alArrayList1. alArrayList2 needs at least as many items,
    ''' or Item throws outside any Catch.
    ''' </summary>
    Public Function DoubleArrayListToDoubleRcNoText(ByRef alArrayList1 As System.Collections.ArrayList, ByRef alArrayList2 As System.Collections.ArrayList) As String

        'This function accepts two ArrayLists of RcNoText values and 
        'returns them as a string of comma separated pairs, 
        'one pair per line. 
        'The output is suitible for displaying in a TextBox 

        Dim strText As String = ""

        Dim i16LoopCtr As Short
        Dim strRcNo1 As String = ""
        Dim strRcNo2 As String = ""

        For i16LoopCtr = 0 To alArrayList1.Count - 1

            strRcNo1 = alArrayList1.Item(i16LoopCtr)
            strRcNo2 = alArrayList2.Item(i16LoopCtr)

            If i16LoopCtr < alArrayList1.Count - 1 Then
                strText = strText & strRcNo1 & "," & strRcNo2 & vbCrLf
            Else
                strText = strText & strRcNo1 & "," & strRcNo2
            End If
        Next

        DoubleArrayListToDoubleRcNoText = strText
    End Function

    ''' <summary>
    ''' Only the matching characters before the first other character are removed. For example
    ''' ("0120", "0") leaves "120" and returns 1. A strCompChar longer than one character never
    ''' matches, so the string is left unchanged.
    ''' </summary>
    Public Function StripLeadingChar(ByRef strValue As String, ByVal strCompChar As String) As Short

        'This function removes all leading characters in a string that match the cChar character.
        'The function returns the number found, or zero.

        Dim i16Ctr As Short
        Dim i16Count As Short = 0
        Dim strCleanedValue As String = ""
        Dim strTestChar As String = ""

        For i16Ctr = 1 To strValue.Length
            strTestChar = strValue.Substring(i16Ctr - 1, 1)
            If strTestChar <> strCompChar Or strCleanedValue.Length > 0 Then
                strCleanedValue = strCleanedValue & strTestChar
            Else
                i16Count = i16Count + 1 'Increment the counter
            End If
        Next i16Ctr
        strValue = strCleanedValue
        StripLeadingChar = i16Count 'Return the number of found characters (if any).

    End Function

    ''' <summary>
    ''' Each double quote becomes a space and then the whole result is trimmed. For example, a
    ''' leading quote, ab, a quote, c gives "ab c" and returns True. With no quote, strValue is left
    ''' as passed, untrimmed, and the function returns False.
    ''' </summary>
    Public Function StripDblQuotesFromInsideString(ByRef strValue As String) As Boolean

        'Value is passed in the string to clean. A TRUE return indicates a problem to be resolved by the user.
        'Function to parse string value inputted by the user in the cMaintData Object and strip double-quotes out 
        'of the inputted string and replace with spaces.

        Dim blnStatus As Boolean = False 'Assume Failure
        Dim i16Ctr As Short
        Dim i16Count As Short = 0
        Dim chrTestChar As Char
        Dim strWorkValue As String = ""

        'Determine the length of the string
        Dim i16StrLength As Short = strValue.Length
        If i16StrLength > 0 Then


            For i16Ctr = 0 To i16StrLength - 1
                chrTestChar = strValue.Substring(i16Ctr, 1)
                If chrTestChar = Chr(34) Then
                    'Replace characters with spaces
                    strWorkValue = strWorkValue & " "
                    i16Count = i16Count + 1 'Increment the counter
                Else
                    strWorkValue = strWorkValue & chrTestChar
                End If
            Next i16Ctr
            If i16Count > 0 Then
                strValue = strWorkValue.Trim   'Strip any leading and trailing white spaces.
                blnStatus = True
            End If
        End If
        StripDblQuotesFromInsideString = blnStatus

    End Function

    ''' <summary>
    ''' Scans back from the end and stops at the first character that is neither a space nor
    ''' ChrW(0). For example "ab" followed by a space, a null and a space becomes "ab". Tabs stay.
    ''' An all-space string becomes "". Returns True only if something was removed.
    ''' </summary>
    Public Function RemoveSpaceFromEndOfString(ByRef strValue As String) As Boolean

        'Convert a string passed, stripping away trailing spaces. Return true if converted.

        Dim blnStatus As Boolean = False ' set to failure on intial value
        Dim i16Ctr As Short
        Dim i16Count As Short = 0
        Dim chrTestChar As Char
        Dim strTestString As String
        Dim blnNullCharacterFound As Boolean
        Dim chrSpace As Char = Microsoft.VisualBasic.ChrW(32)

        strTestString = strValue

        'Determine the length of the string
        Dim i16StrLength As Short = strTestString.Length
        If i16StrLength > 0 Then

            For i16Ctr = i16StrLength - 1 To 0 Step -1
                chrTestChar = strTestString.Substring(i16Ctr, 1)
                'Is the test character a null character?
                blnNullCharacterFound = False
                If chrTestChar = Microsoft.VisualBasic.ChrW(0) Then
                    blnNullCharacterFound = True
                End If
                If blnNullCharacterFound = True Or chrTestChar = chrSpace Then
                    i16Count = i16Count + 1 'Increment the counter
                Else
                    Exit For
                End If
            Next i16Ctr
            'Check for a count that is zero, meaning no characters were stripped
            If i16Count > 0 Then
                strValue = strTestString.Substring(0, i16StrLength - i16Count)
                blnStatus = True
            End If
        End If
        RemoveSpaceFromEndOfString = blnStatus
    End Function

    ''' <summary>
    ''' Each CR becomes a space and each LF is dropped, so "a\r\nb" becomes "a b". When any CR or LF
    ''' is found the result is trimmed and the function returns True. Otherwise strValue is still
    ''' replaced by the tail-stripped copy, so a False return can still change it. An empty result
    ''' leaves strValue alone.
    ''' </summary>
    Public Function ReplaceCRLFInsideStringWithSpace(ByRef strValue As String) As Boolean

        'Return true if a newly created value.

        'Function to replace internal CR LF inside a string with spaces. Replaces characters with spaces. Strips trailing spaces from CRLF only.
        Dim blnStatus As Boolean = False 'set for a failure status on initial value
        Dim chrTestChar As Char
        Dim strWorkValue As String = ""
        Dim i16Ctr, i16StrLength As Short
        Dim i16CRcount As Short = 0
        Dim chrSpace As Char = Microsoft.VisualBasic.ChrW(32)
        Dim strTestString As String

        'Eliminate trailing spaces that could follow a newline
        strTestString = strValue
        Call RemoveSpaceFromEndOfString(strTestString)
        i16StrLength = strTestString.Length
        If i16StrLength > 0 Then

            For i16Ctr = 0 To i16StrLength - 1
                chrTestChar = strTestString.Substring(i16Ctr, 1)
                'Replace characters with spaces
                If Not chrTestChar = Microsoft.VisualBasic.ChrW(13) And Not chrTestChar = Microsoft.VisualBasic.ChrW(10) Then
                    strWorkValue = strWorkValue & chrTestChar
                Else
                    If chrTestChar = Microsoft.VisualBasic.ChrW(13) Then strWorkValue = strWorkValue & chrSpace
                    i16CRcount = i16CRcount + 1 'Increment the counter
                End If
            Next i16Ctr
            If i16CRcount > 0 Then
                strValue = strWorkValue.Trim
                blnStatus = True
            Else
                strValue = strTestString
            End If
        End If
        ReplaceCRLFInsideStringWithSpace = blnStatus

    End Function


    Private mvarP_oObjectHandles As QuaneNex_ObjectHandles
    Public Property oHvb() As QuaneNex_ObjectHandles
        Get
            oHvb = mvarP_oObjectHandles
        End Get
        Set(ByVal Value As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles = Value
        End Set
    End Property


    ''' <summary>
    ''' QuaneNex_ObjectHandles sets only oHvb. oHcs must be assigned separately, because the Catch
    ''' blocks in the parsing methods call through it.
    ''' </summary>
    Private mvarP_oObjectHandles_cs As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
    Public Property oHcs() As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
        Get
            oHcs = mvarP_oObjectHandles_cs
        End Get
        Set(ByVal Value As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles)
            mvarP_oObjectHandles_cs = Value
        End Set
    End Property

End Class
