' Deletes a settings file on request, treating an already missing file as success and showing any
' other failure to the user in a message box rather than throwing.
Imports System.IO
Imports System.Windows.Forms
Imports EvteVan.EvteVanCS '026
Imports EvteVan.EvteVanRS '026

Partial Public Class QuaneNex_XMLStorage

#Region " Public Variables "
    Public blnRestartProgram As Boolean = False
    Public blnDontStore As Boolean = False
    Private blnRecommendRetry As Boolean = False
#End Region

#Region "Construction and destruction: "

    ''' <summary> Delete the file strFileSpec
    '''           if it exists.</summary>
    ''' <param name="strFileSpec">Filename of the file to delete.</param>
    ''' <return>blnSuccess</return>
    Public Function DeleteFile(ByVal strFileSpec As String) As Boolean
        Dim blnSuccess As Boolean = False

        ' An empty or Nothing path returns False at once, because Exit Function yields the default
        ' Boolean.
        If Len(strFileSpec) < 1 Then Exit Function

        If Not File.Exists(strFileSpec) Then
            blnSuccess = True
            Return blnSuccess
        End If

        Try
            File.Delete(strFileSpec)
            blnSuccess = True
        Catch objException As SystemException
            ' IO and access errors derive from SystemException, so they end up here and the result
            ' stays False.
            MessageBox.Show(objException.Message)
        Finally
        End Try

        Return blnSuccess
    End Function



#End Region

End Class
