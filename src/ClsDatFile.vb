Imports System.IO

' ハイスコアと画面配置の保存（プログラムと同じフォルダに２行のテキスト）
Public Class ClsDatFile
    ''' <summary>
    ''' Set this before LoadData or SaveData; FilePath joins it to Form1.GetAppPath(), not to the
    ''' current directory.
    ''' </summary>
    Public fileNameDat As String
    Public gameHiScore As Integer = 0
    Public frmStyle As UserStyle = UserStyle.Right

    Private Function FilePath() As String
        Return Path.Combine(Form1.GetAppPath(), fileNameDat)
    End Function

    ' ファイルのロード　ファイルがないか読めない時は初期値のまま
    Public Function LoadData() As Boolean
        Dim fileDat As String = FilePath()
        Dim lines() As String

        Try
            If Not File.Exists(fileDat) Then Return False
            lines = File.ReadAllLines(fileDat)
            gameHiScore = CInt(lines(0))
            frmStyle = [Enum].Parse(GetType(UserStyle), lines(1))
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ' ファイルのセーブ　戻り値：書けない時 False
    Public Function SaveData() As Boolean
        Try
            ' Writes in the line order LoadData reads; any exception, such as the path being a
            ' directory, gives False.
            File.WriteAllLines(FilePath(), New String() {gameHiScore.ToString, frmStyle.ToString})
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
End Class
