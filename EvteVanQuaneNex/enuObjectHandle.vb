''' <summary>
''' Keys that GetObj takes to select a shared helper object, numbered 0 to 9.
''' </summary>
Public Enum enuObjectHandle
    ohObjectHandles = 0
    ohMethods = 1
    ohHelp = 2
    ohFileMethods = 3
    ohfrmProgressBar = 4
    ohAPITools = 5
    ohDateMethods = 6
    ohPrintingMethods = 7
    ohXMLStorage = 8
    ohfrmMessageForm = 9
End Enum
