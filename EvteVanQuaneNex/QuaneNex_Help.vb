' Stores a handle container and a help-file path for other code to set and read back, and numbers
' four help commands; the class runs no logic of its own.
Option Strict On
Option Explicit On 

Public Class QuaneNex_Help
    '**************************************************
    'QuaneNex_Help
    '**************************************************

    Private mvarP_oObjectHandles As QuaneNex_ObjectHandles
    ''' <summary>
    ''' Kept exactly as assigned, with no check that the file exists or has a particular extension.
    ''' </summary>
    Private mvarP_strCHMFile As String

    Public Property oHvb() As QuaneNex_ObjectHandles
        Get
            Return mvarP_oObjectHandles
        End Get
        Set(ByVal Value As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles = Value
        End Set
    End Property

    Public Property P_strCHMFile() As String
        Get
            Return mvarP_strCHMFile
        End Get
        Set(ByVal Value As String)
            mvarP_strCHMFile = Value
        End Set
    End Property

    ''' <summary>
    ''' The values run 1 to 4 with no zero member, so a default-valued variable of this type matches
    ''' none of them.
    ''' </summary>
    Public Enum enuHelpCommands
        hcDisplayTopic = 1
        hdDisplayText = 2
        hdDisplay2ndary = 3
        hdDisplayContents = 4
    End Enum
End Class
