' COM-visible helper that sounds a beep and reports which path it took. It also holds a
' QuaneNex_ObjectHandles reference that callers set and read through oHvb.
Option Explicit On
Option Strict On


<System.Runtime.InteropServices.ProgId("QuaneNex.QuaneNex_APITools")> Public Class QuaneNex_APITools

    ' Calls a Win32 API to beep the speaker at a certain frequency and time.
    Private Declare Function Beep_Renamed Lib "kernel32" Alias "Beep" (ByVal dwFreq As Integer, ByVal dwDuration As Integer) As Integer

    ''' <summary>
    ''' Returns 64 after playing the system beep sound on a 64-bit OS, where intFreq and intDuration
    ''' are ignored. Otherwise it calls Console.Beep with them and returns 32.
    ''' </summary>
    Public Function CallBeep(ByVal intFreq As Integer, ByVal intDuration As Integer) As Integer
        Dim i32Continue As Integer


        i32Continue = 0

        Dim bln64 As Boolean
        bln64 = Environment.Is64BitOperatingSystem
        If (bln64 = True) Then

            System.Media.SystemSounds.Beep.Play()
            i32Continue = 64
        Else

            Console.Beep(intFreq, intDuration)
            i32Continue = 32
        End If


        CallBeep = i32Continue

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

End Class
