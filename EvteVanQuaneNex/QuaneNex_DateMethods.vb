Imports EvteVan.EvteVanCS

''' <summary>
''' Date and age helpers. Set oHcs before calling blnAgeFromString, which shows its warnings through
''' it.
''' </summary>
Public Class QuaneNex_DateMethods

    'Variable Declarations
    Private mvarP_oObjectHandles As QuaneNex_ObjectHandles
    Private mvarP_oObjectHandles_cs As EvteVanCS_ObjectHandles


    Public Function i16CurrentMonth() As Integer
        Return System.DateTime.Today.Month
    End Function '     Public Function i16CurrentMonth() As Integer

    Public Function i16CurrentDay() As Integer
        Return System.DateTime.Today.Day
    End Function '     Public Function i16CurrentDay() As Integer

    Public Function i16CurrentYear() As Integer
        Return System.DateTime.Today.Year
    End Function '     Public Function i16CurrentYear() As Integer

    ''' <summary>
    ''' Returns 1 to 12, or 0 for Nothing, non-numeric text, three or more characters, or a value
    ''' out of range. 0 is the only failure value.
    ''' </summary>
    Public Function i16MonthFromString(ByVal strMonth As String) As Short
        Dim I16Month As Short
        I16Month = 0
        If IsNumeric(strMonth) Then
            ' The length cap keeps the conversion within Short range before the range test.
            If strMonth.Length < 3 Then
                I16Month = CType(strMonth, Short)
                If I16Month < 0 Or I16Month > 12 Then
                    I16Month = 0
                End If
            End If
        End If
        Return I16Month
    End Function '     Public Function i16MonthFromString(ByVal strMonth As String) As Short

    Public Function i16DayFromString(ByVal strDay As String) As Short
        Dim i16Day As Short
        i16Day = 0
        If IsNumeric(strDay) Then
            If strDay.Length < 3 Then
                i16Day = CType(strDay, Short)
                If i16Day < 0 Or i16Day > 31 Then
                    i16Day = 0
                End If
            End If
        End If
        Return i16Day
    End Function '     Public Function i16DayFromString(ByVal strDay As String) As Short

    ''' <summary>
    ''' Same rules as the month parser, but with up to four characters. It returns 0 on failure, so
    ''' year 0 cannot be told apart from bad input.
    ''' </summary>
    Function i16YearFromString(ByVal strYear As String) As Short
        Dim i16Year As Short
        i16Year = 0
        If IsNumeric(strYear) Then
            ' Four characters at most means 9999 down to -999, all within Short.
            If strYear.Length < 5 Then
                i16Year = CType(strYear, Short)
                If i16Year < -4000 Or i16Year > 10000 Then
                    i16Year = 0
                End If
            End If
        End If
        Return i16Year
    End Function '     Function i16YearFromString(ByVal strYear As String) As Short

    ''' <summary>
    ''' Returns True only when the text is numeric, under five characters and not above
    ''' i16UpperLimit; only the upper limit is checked. On failure i16Age is -1, except over the
    ''' limit, where it holds the parsed value.
    ''' </summary>
    Public Function blnAgeFromString(ByVal strAge As String, _
                                     ByRef i16Age As Short, _
                                     ByVal i16UpperLimit As Short) As Boolean


        Dim blnResult As Boolean = False

        i16Age = -1
        If IsNumeric(strAge) Then
            If strAge.Length < 5 Then
                i16Age = CType(strAge, Short)
                If i16Age <= i16UpperLimit Then
                    blnResult = True
                Else
                    oHcs.GetObj(EvteVanCS.enuObjectHandle.ohDisplayMethods).DisplayMessage("Age Cannot Exceed " + i16UpperLimit.ToString + ".", "Warning")
                End If
            Else
                ' Any numeric text of five or more characters gets this warning, whatever its
                ' value.
                oHcs.GetObj(EvteVanCS.enuObjectHandle.ohDisplayMethods).DisplayMessage("Age Cannot Exceed " + i16UpperLimit.ToString + ".", "Warning")
            End If
        Else
            oHcs.GetObj(EvteVanCS.enuObjectHandle.ohDisplayMethods).DisplayMessage("Age Must Be Numeric.", "Warning")
        End If
        Return blnResult
    End Function '     Public Function blnAgeFromString(ByVal strAge As String, _

    ''' <summary>
    ''' Whole years completed from the start date to the end date, so 3/15/2000 to 3/14/2020 gives
    ''' 19. Returns -1 when the end year is before the start year or not positive.
    ''' </summary>
    Public Function i16AgeCalc(ByVal i16StartMonth As Int16, _
                               ByVal i16StartDay As Int16, _
                               ByVal i16StartYear As Int16, _
                               ByVal i16EndMonth As Int16, _
                               ByVal i16EndDay As Int16, _
                               ByVal i16EndYear As Int16) As Short

        Dim i16ReturnAge As Short
        i16ReturnAge = -1

        If i16EndYear >= i16StartYear And i16EndYear > 0 Then
            ' The same year with an earlier end month or day also yields -1, the same as the
            ' failure value.
            i16ReturnAge = i16EndYear - i16StartYear
            If i16EndMonth > i16StartMonth Then
                'Do Nothing...Age Is Good
            ElseIf i16EndMonth < i16StartMonth Then
                'Subtract One From Age
                i16ReturnAge -= 1
            Else
                If i16EndDay < i16StartDay Then
                    'Subtract One From Age
                    i16ReturnAge -= 1
                End If
            End If
        End If

        Return i16ReturnAge
    End Function '     Public Function i16AgeCalc(ByVal i16StartMonth As Int16, _

    '// Like Setting The Word inherits In VB (A Class Is Inherited All Of The Other Class)
    Public Property oHvb() As QuaneNex_ObjectHandles
        Get
            oHvb = mvarP_oObjectHandles
        End Get
        Set(ByVal Value As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles = Value
        End Set
    End Property '     Public Property oHvb() As QuaneNex_ObjectHandles

    '// Like Setting The Word inherits In VB (A Class Is Inherited All Of The Other Class)
    Public Property oHcs() As EvteVanCS_ObjectHandles
        Get
            ' Nothing until a caller assigns it.
            oHcs = mvarP_oObjectHandles_cs
        End Get
        Set(ByVal Value As EvteVanCS_ObjectHandles)
            mvarP_oObjectHandles_cs = Value
        End Set
    End Property '     Public Property oHcs() As EvteVanCS_ObjectHandles

End Class '     Public Class QuaneNex_DateMethods
