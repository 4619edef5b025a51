' カード１枚
Public Class ClsCards
    ''' <summary>
    ''' NON is the default State; the constructor never changes it.
    ''' </summary>
    Public Enum stateCards As Integer
        NON
        OMOTE
    End Enum

    Public No As Integer
    Public Index As Integer
    Public Index1 As Integer
    Public Index2 As Integer
    Public State As stateCards = stateCards.NON

    ''' <summary>
    ''' Sets only No and Index; Index1 and Index2 stay zero until the caller sets them.
    ''' </summary>
    Public Sub New(ByVal cardNo As Integer, ByVal cardIndex As Integer)
        No = cardNo
        Index = cardIndex
    End Sub
End Class
