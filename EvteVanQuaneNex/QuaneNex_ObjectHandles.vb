' Creates one instance of each helper class and gives every helper a back-reference to this
' object, so a helper reaches another through GetObj instead of holding it directly, as SoundBeep
' in QuaneNex_Methods does with the API tools handle. The progress bar and message form are not
' created here; a caller supplies them through the write-only properties. GetObj returns Object,
' so with Option Strict Off callers bind late to whatever member they call on the result.
Option Strict Off
Option Explicit On


Public Class QuaneNex_ObjectHandles

	Private oObjectHandles As Object
	Private oMethods As QuaneNex_Methods
	Private oDateMethods As QuaneNex_DateMethods
	Private oHelp As QuaneNex_Help
	Private oFileMethods As QuaneNex_FileMethods
	Private oAPITools As QuaneNex_APITools
	Private oPrintingMethods As QuaneNex_PrintingMethods
	Private oXMLStorage As QuaneNex_XMLStorage
    Private mvarP_fProgressBar As QuaneNex_ProgressBar
    Private mvarP_fMessageForm As QuaneNex_MessageForm

	Public Sub New()

		' Lets GetObj(ohObjectHandles) hand back this same instance.
		oObjectHandles = Me

		oMethods = New QuaneNex_Methods
		oMethods.oHvb = Me

		oDateMethods = New QuaneNex_DateMethods
		oDateMethods.oHvb = Me

		oHelp = New QuaneNex_Help
		oHelp.oHvb = Me

		oFileMethods = New QuaneNex_FileMethods
		oFileMethods.oHvb = Me

		oAPITools = New QuaneNex_APITools
		oAPITools.oHvb = Me

		oPrintingMethods = New QuaneNex_PrintingMethods
		oPrintingMethods.oHvb = Me

		oXMLStorage = New QuaneNex_XMLStorage
		oXMLStorage.oHvb = Me
	End Sub


	''' <summary>
	''' Clears the helpers and the progress bar; the message form reference and the self reference
	''' in oObjectHandles stay as they were.
	''' </summary>
	Public Sub DestroyObjects()
		oMethods = Nothing
		oDateMethods = Nothing
		oHelp = Nothing
		oFileMethods = Nothing
		oAPITools = Nothing
		oPrintingMethods = Nothing
		mvarP_fProgressBar = Nothing
		oXMLStorage = Nothing
    End Sub


    ''' <summary>
    ''' A handle value outside the listed cases gives Nothing, and so do the two form handles until
    ''' their properties have been set.
    ''' </summary>
    Public Function GetObj(ByVal eHdl As enuObjectHandle) As Object

        Select Case eHdl
            Case enuObjectHandle.ohObjectHandles

                GetObj = oObjectHandles

            Case enuObjectHandle.ohMethods

                GetObj = oMethods

            Case enuObjectHandle.ohDateMethods

                GetObj = oDateMethods

            Case enuObjectHandle.ohHelp

                GetObj = oHelp

            Case enuObjectHandle.ohFileMethods

                GetObj = oFileMethods

            Case enuObjectHandle.ohfrmProgressBar

                GetObj = mvarP_fProgressBar

            Case enuObjectHandle.ohAPITools

                GetObj = oAPITools

            Case enuObjectHandle.ohPrintingMethods

                GetObj = oPrintingMethods

            Case enuObjectHandle.ohXMLStorage

                GetObj = oXMLStorage

            Case enuObjectHandle.ohfrmMessageForm

                GetObj = mvarP_fMessageForm

            Case Else

                GetObj = Nothing

        End Select

    End Function


    Public WriteOnly Property P_fProgressBar() As QuaneNex_ProgressBar
        Set(ByVal Value As QuaneNex_ProgressBar)
            mvarP_fProgressBar = Value
        End Set
    End Property


    Public WriteOnly Property P_fMessageForm() As QuaneNex_MessageForm
        Set(ByVal Value As QuaneNex_MessageForm)
            mvarP_fMessageForm = Value
        End Set
    End Property

End Class
