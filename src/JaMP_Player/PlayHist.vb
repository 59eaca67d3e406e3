Namespace JaMP_Player
''' <summary>
''' History of the played tracks, for stepping back in shuffle mode.
''' </summary>
Public Class PlayHist
    Private Items As New List(Of String)

    Public Sub AddItemToHist(ByVal FullPath As String)
        Items.Add(FullPath)
    End Sub

    ''' <summary>
    ''' Returns the track played before the current one and steps back to it; "" when there is none.
    ''' </summary>
    Public Function GetItemFromHist() As String
        If Items.Count < 2 Then Return ""
        Items.RemoveAt(Items.Count - 1)
        Return Items(Items.Count - 1)
    End Function
End Class
End Namespace
