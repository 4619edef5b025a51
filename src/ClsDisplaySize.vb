' 画面サイズからフォームの大きさを決める
Public Class ClsDisplaySize
    Public Enum Style As Integer
        Vertical
        Horizontal
    End Enum

    ' Zoom 1 の時のフォームの大きさ（縦長、横長は縦横を入れ替える）
    Private Const BaseShort As Integer = 240
    Private Const BaseLong As Integer = 320

    Public Width As Integer
    Public Height As Integer
    Public Zoom As Integer
    Public Type As Style

    Public Sub Check(ByVal screenWidth As Integer, ByVal screenHeight As Integer)
        Dim baseWidth As Integer
        Dim baseHeight As Integer

        ' A square screen takes the Else branch and counts as Horizontal.
        If screenHeight > screenWidth Then
            Type = Style.Vertical
            baseWidth = BaseShort : baseHeight = BaseLong
        Else
            Type = Style.Horizontal
            baseWidth = BaseLong : baseHeight = BaseShort
        End If

        ' This is the largest whole zoom that fits both sides, and at least 1 even on a smaller
        ' screen: 1024×768 is Horizontal, 1024\320 = 3 and 768\240 = 3, so the form is 960×720.
        Zoom = Math.Max(1, Math.Min(screenWidth \ baseWidth, screenHeight \ baseHeight))
        Width = baseWidth * Zoom
        Height = baseHeight * Zoom
    End Sub
End Class
