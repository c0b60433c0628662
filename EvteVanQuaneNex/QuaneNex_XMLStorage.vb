' Holds the state shared by the partial QuaneNex_XMLStorage files: two handle objects exposed as
' properties, a verbose flag read by the XML read and write routines, and a console writer they
' use to echo whole documents.
Imports EvteVan.EvteVanCS '026
Imports EvteVan.EvteVanRS '026
Partial Public Class QuaneNex_XMLStorage

#Region "    Data: Property Variables"
    Private mvarP_oObjectHandles_cs As EvteVanCS_ObjectHandles
    Private mvarP_oObjectHandles_vb As QuaneNex_ObjectHandles

    Private mvarP_blnVerbose As Boolean
    ''' <summary>
    ''' Wraps Console.Out for the life of the instance; the constructor sets indented output, and
    ''' the read and write routines write documents to it only when P_blnVerbose is True.
    ''' </summary>
    Private XMLwtr As Xml.XmlTextWriter = New System.Xml.XmlTextWriter(Console.Out)

#End Region

#Region " Create: Property Constructor "
    Public Sub New()
        XMLwtr.Formatting = Xml.Formatting.Indented
        mvarP_blnVerbose = False
    End Sub
#End Region

#Region " Properties "
    Public Property oHvb() As QuaneNex_ObjectHandles
        Get
            Return mvarP_oObjectHandles_vb
        End Get
        Set(ByVal value As QuaneNex_ObjectHandles)
            mvarP_oObjectHandles_vb = value
        End Set
    End Property

    Public Property oHcs() As EvteVanCS_ObjectHandles
        Get
            Return mvarP_oObjectHandles_cs
        End Get
        Set(ByVal value As EvteVanCS_ObjectHandles)
            mvarP_oObjectHandles_cs = value
        End Set
    End Property

    Public Property P_blnVerbose() As Boolean
        Get
            Return mvarP_blnVerbose
        End Get
        Set(ByVal value As Boolean)
            mvarP_blnVerbose = value
        End Set
    End Property
#End Region

End Class
