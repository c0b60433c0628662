Option Strict Off
Option Explicit On
Public Class QuaneNex_PrintingMethods


	'''''''''''''''''''''''''''''''''''''''
	'CONSTANTS USED BY SEVERAL PRINTING FUNCTIONS.
	'''''''''''''''''''''''''''''''''''''''
	Private Const ci16MaxFWFRPrintWidth As Short = 80 'MAY BECOME VARIABLE
	Private Const cr12224Font As String = "CG Times (scalable)" 'print font(set when print preview opens)
	Private Const ci16StandardPrintFontSize As Short = 10
	Private Const ci16StandardHdrFontSize As Short = 12

    ''' <summary>
    ''' Element 0 of strTitleLines is never printed; printing starts at index 1. Y is
    ''' MarginBounds.Top plus i16LineCount times the font height. With Top 100, height 16 and a
    ''' count of 3, the line lands at y 148. i16LineCount advances by one per line, so callers pass
    ''' a running count. P_oPrintFont must be set first, because the bold copy is built outside the
    ''' Try.
    ''' </summary>
    Public Function PrintPageTitle(ByVal strTitleLines() As String, ByRef i16LineCount As Short, ByRef ev As System.Drawing.Printing.PrintPageEventArgs, ByVal blnBold As Boolean) As Boolean
        Dim i16Ctr As Short 'Declare Variables
        Dim r16DocYPos As Single = 0
        Dim r16DocXPos As Single
        Dim r16DocYBase As Single
        Dim objBoldFont As New System.Drawing.Font(mvarP_oPrintFont, FontStyle.Bold)
        Dim objPrintFont As System.Drawing.Font
        objPrintFont = mvarP_oPrintFont

        'Initialize success to true.
        PrintPageTitle = True

        r16DocXPos = ev.MarginBounds.Left
        r16DocYBase = ev.MarginBounds.Top

        If blnBold Then objPrintFont = objBoldFont
        'Print each title line separately based on the array passed by the CALLER. Add 1 to i16LineCount for next line.
        Try
            ' The spacing uses the bold font's height when blnBold is True, so it can differ from
            ' the header and footer, which always use the plain font.
            For i16Ctr = 1 To strTitleLines.Length - 1
                ' Calculate the DocYPos in pixels
                r16DocYPos = r16DocYBase + i16LineCount * objPrintFont.GetHeight(ev.Graphics)
                ev.Graphics.DrawString(strTitleLines(i16Ctr), objPrintFont, _
                    System.Drawing.Brushes.Black, r16DocXPos, r16DocYPos, _
                    New System.Drawing.StringFormat)
                i16LineCount = i16LineCount + 1
            Next
            'Catch any waring but don't act on it immediately.
        Catch ex As System.SystemException
            'CREATE SYSTEM ERROR MESSAGE
            PrintPageTitle = False
            Call oHcs.GetObj(enuObjectHandle.ohHelp).DisplayError(ex)

        End Try
        objBoldFont.Dispose()

    End Function

    ''' <summary>
    ''' Same layout as PrintPageTitle: index 0 is skipped and the Y position comes from the running
    ''' i16LineCount.
    ''' </summary>
    Public Function PrintPageHeader(ByVal strHeaderLines() As String, ByRef i16LineCount As Short, ByRef ev As System.Drawing.Printing.PrintPageEventArgs) As Boolean
        Dim i16Ctr As Short 'Declare Variables
        Dim r16DocYPos As Single = 0
        Dim r16DocXPos As Single
        Dim r16DocYBase As Single
        'Initialize success to true.
        PrintPageHeader = True

        r16DocXPos = ev.MarginBounds.Left
        r16DocYBase = ev.MarginBounds.Top

        'Print each Header line separately based on the array passed by the CALLER. Add 1 to i16LineCount for next line.
        Try
            For i16Ctr = 1 To strHeaderLines.Length - 1
                ' Calculate the DocYPos in pixels
                r16DocYPos = r16DocYBase + i16LineCount * mvarP_oPrintFont.GetHeight(ev.Graphics)
                ev.Graphics.DrawString(strHeaderLines(i16Ctr), mvarP_oPrintFont, _
                    System.Drawing.Brushes.Black, r16DocXPos, r16DocYPos, _
                    New System.Drawing.StringFormat)
                i16LineCount = i16LineCount + 1
            Next
            'Catch any waring but don't act on it immediately.
        Catch ex As System.SystemException
            'CREATE SYSTEM ERROR MESSAGE
            PrintPageHeader = False
            Call oHcs.GetObj(enuObjectHandle.ohHelp).DisplayError(ex)

        End Try


    End Function

    ''' <summary>
    ''' Element 0 is a control word compared without regard to case. "override2" needs at least 3
    ''' elements and "override3" at least 4. The array is shared with the caller, so its lines are
    ''' rewritten in place on every page. The date text follows the current culture. The position
    ''' also starts from MarginBounds.Top, so i16LineCount alone places the footer.
    ''' </summary>
    Public Function PrintPageFooter(ByVal strFooterLines() As String, ByRef i16LineCount As Short, ByRef ev As System.Drawing.Printing.PrintPageEventArgs, ByRef i16PageBeingPrinted As Short, Optional ByVal blnHMP As Boolean = False) As Boolean



        'the printfooter function prints both 2 and three line footers
        'the i16PageBeingPrinted is used as a page number value.
        'This function replaces the footer template strings if "override"
        'is the first word of the footer template, as it was present at
        'print initiation.
        Dim i16Ctr As Short 'Declare Variables
        Dim r16DocYPos As Single = 0
        Dim r16DocXPos As Single
        Dim r16DocYBase As Single

        'Initialize success to true.
        PrintPageFooter = True

        r16DocXPos = ev.MarginBounds.Left
        r16DocYBase = ev.MarginBounds.Top

        'ADDITIONALLY, THIS FUNCTION ACCEPTS AN OPTIONAL VARIABLE 
        'THAT SPECIFIES THE LOCATION OF NEW DATA THAT IS AVAILABLE.
        If UCase(strFooterLines(0)) = UCase("override2") Then
            strFooterLines(1) = " "
            strFooterLines(2) = "Date: " & Date.Today & ", " & "Page: " & i16PageBeingPrinted
            If blnHMP Then
                strFooterLines(2) &= " more ..." 'this prints "more ..." if there is another page to print
            End If
        End If
        If UCase(strFooterLines(0)) = UCase("override3") Then
            strFooterLines(1) = " "
            strFooterLines(2) = "Date: " & Date.Today
            strFooterLines(3) = "Page: " & i16PageBeingPrinted
            If blnHMP Then
                strFooterLines(3) &= " more ..." 'this prints "more ..." if there is another page to print
            End If
        End If

        'Print each footer line separately based on the array passed by the CALLER. Add 1 to i16LineCount for next line.
        Try
            For i16Ctr = 1 To strFooterLines.Length - 1
                ' Calculate the DocYPos in pixels
                r16DocYPos = r16DocYBase + i16LineCount * mvarP_oPrintFont.GetHeight(ev.Graphics)
                ev.Graphics.DrawString(strFooterLines(i16Ctr), mvarP_oPrintFont, _
                    System.Drawing.Brushes.Black, r16DocXPos, r16DocYPos, _
                    New System.Drawing.StringFormat)
                i16LineCount = i16LineCount + 1
            Next
            'Catch any waring but don't act on it immediately.
        Catch ex As System.SystemException
            'CREATE SYSTEM ERROR MESSAGE
            PrintPageFooter = False
            Call oHcs.GetObj(enuObjectHandle.ohHelp).DisplayError(ex)

        End Try


    End Function


    Private mvarP_oObjectHandles_vb As QuaneNex_ObjectHandles
    Public Property oHvb() As QuaneNex_ObjectHandles
        Get
            oHvb = mvarP_oObjectHandles_vb
        End Get
        Set(ByVal Value As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles_vb = Value
        End Set
    End Property

    Private mvarP_oObjectHandles_cs As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
    Public Property oHcs() As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles
        Get
            oHcs = mvarP_oObjectHandles_cs
        End Get
        Set(ByVal Value As EvteVan.EvteVanCS.EvteVanCS_ObjectHandles)
            mvarP_oObjectHandles_cs = Value
        End Set
    End Property


    Private mvarP_oPrintFont As System.Drawing.Font
    Public Property P_oPrintFont() As System.Drawing.Font
        Get
            P_oPrintFont = mvarP_oPrintFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            mvarP_oPrintFont = Value
        End Set
    End Property
End Class
