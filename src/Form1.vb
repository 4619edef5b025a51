' Runs a matching game on a Windows form. Pairs of numbered cards are steered down a grid of
' picture boxes, 5 cells wide and 6 tall, and any two equal numbers that touch sideways,
' vertically or diagonally are removed for points. Each board cell keeps its contents in its Tag:
' -1 when empty, otherwise the card number. The falling pair and the preview pair carry a
' CardsInfoStructure in their Tags. Keys, arrow images and cell clicks all go through KeyMain,
' which acts by gameState. Timer1 counts timDelete down in 100 ms steps and then advances the
' Opening, Fall and Clear states, while Timer2 restores pressed arrow images.
Imports System.IO

Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

#Region " 定義 "
    ''' <summary>
    ''' Selects which wave file PlaySG plays.
    ''' </summary>
    Private Enum SoundNo As Integer
        Down
        Role
        Over
        Clear
    End Enum
    ''' <summary>
    ''' Read by KeyMain and Timer1_Tick. Keys are acted on only in Opening, Game and Ending. Fall
    ''' and Clear are stepped by Timer1 alone, and during them every key except R is ignored.
    ''' </summary>
    Private Enum GameStateType As Integer
        None
        Initialize
        Opening
        Game
        Pause
        Fall
        Clear
        Ending
    End Enum
    Private Enum GameLevelType As Integer
        Low
        High
    End Enum
    ''' <summary>
    ''' Chooses the picture StageClear shows: pctClear for Clear, pctOver otherwise.
    ''' </summary>
    Private Enum MessageNo As Integer
        Over
        Clear
    End Enum

    Private Enum CardsInfoNo As Integer
        Next1
        Next2
        Cursor1
        Cursor2
        CardsInfoMax
    End Enum
    ''' <summary>
    ''' Value kept in the Tag of each cursor and preview box. baIndex is a board cell (row * MaxBaX
    ''' + column), cardIndex is an index into cardsAll, and cardNo is that card's number, which also
    ''' indexes pctCards and pctSel. Reading a structure out of an Object Tag gives a copy, so code
    ''' that changes one must assign it back to the Tag.
    ''' </summary>
    Private Structure CardsInfoStructure
        Dim baIndex As Integer
        Dim cardIndex As Integer
        Dim cardNo As Integer
    End Structure
#End Region

#Region " 変数 "
    ' ゲームの名前とバージョン
    Private Const Title As String = "並ぼうどうぶつたち"
    Private Const Version As String = "V1.0.0"
    ''' <summary>
    ''' Name handed to ClsDatFile: Load reads the high score and layout side from it, and the exit
    ''' menu writes them back.
    ''' </summary>
    Private Const FileNameDat As String = "Colums.dat"

    ' 固定値定義
    Private Const MaxNumber As Integer = 10
    Private Const MaxSuit As Integer = 4
    ''' <summary>
    ''' Numbers run from 0 to MaxNumber, four of each, so the deck holds 44 cards at indices 0 to
    ''' 43. MaxNumber is also the index of the blank image in pctCards.
    ''' </summary>
    Private Const MaxCards As Integer = (MaxNumber + 1) * MaxSuit
    Private Const MaxBaX As Integer = 5
    Private Const MaxBaY As Integer = 6
    ''' <summary>
    ''' 30 cells numbered row by row, so cell = row * 5 + column. For example, cell 7 is row 1,
    ''' column 2.
    ''' </summary>
    Private Const MaxBa As Integer = MaxBaX * MaxBaY

    ''' <summary>
    ''' Edge of one board cell in pixels. ResizeForm sets it to 32 times the ClsDisplaySize zoom,
    ''' and every other size and position is derived from it.
    ''' </summary>
    Private sizeBox As Integer = 32

    ''' <summary>
    ''' Pixel position of the top-left board cell, recomputed by ResizeForm.
    ''' </summary>
    Private posBaX As Integer = 104
    Private posBaY As Integer = 8
    ''' <summary>
    ''' The 30 board cells. Tag is -1 when a cell is empty and the placed card number otherwise. The
    ''' move checks, FallDown and ClearSameCards all read this Tag, never the image.
    ''' </summary>
    Private pctBa(MaxBa - 1) As PictureBox
    Private pctCards(10) As PictureBox
    Private pctSel(10) As PictureBox
    ''' <summary>
    ''' The two pieces of the falling pair (index 0 above index 1) and, in pctNxtCard, the two
    ''' preview pieces. Each Tag holds a CardsInfoStructure.
    ''' </summary>
    Private pctCsrCard(MaxSuit - 1) As PictureBox
    Private pctNxtCard(MaxSuit - 1) As PictureBox

    ''' <summary>
    ''' Timer2 ticks left before each arrow image returns to full size. The index matches pctArrow:
    ''' 0 up, 1 down, 2 left, 3 right.
    ''' </summary>
    Private timeArrow(MaxSuit) As Integer
    Private pctArrow(MaxSuit) As PictureBox

    ''' <summary>
    ''' Digit images 0 to 9 plus one more at index 10, which UpdateScoreWithPoint shows in front of
    ''' the added points.
    ''' </summary>
    Private pctNum(10) As PictureBox
    ''' <summary>
    ''' Five digit boxes each for the score, the high score and the points of the current clear,
    ''' filled from DivideNumber5 with the most significant digit first.
    ''' </summary>
    Private pctNumSc(MaxBaX) As PictureBox
    Private pctNumHs(MaxBaX) As PictureBox
    Private pctNumAdd(MaxBaX) As PictureBox
    ' 乱数
    Private rnd As Random
    ' カード
    Private cardsAll(MaxCards + 1) As ClsCards
    ''' <summary>
    ''' Deck numbers after shuffling, saved by NewGame so that RetryGame can restore the same order.
    ''' </summary>
    Private noBackup(MaxCards - 1) As Integer

    ' ゲーム全体設定
    Private gameLevel As GameLevelType

    ' ゲーム状態
    Private selCount As Integer
    Private nxtPos As Integer
    ''' <summary>
    ''' Milliseconds left before Timer1 runs the step for the current gameState; 0 or less means no
    ''' step is pending. KeyOpening also refuses input while it is positive.
    ''' </summary>
    Private timDelete As Integer
    ' グローバル
    ' フォーム状態
    Private frmWidth As Integer = 0
    Private frmHeight As Integer = 0
    Private frmStyle As UserStyle = UserStyle.Right
    ''' <summary>
    ''' ResizeForm compares frmWidth, frmHeight and this against the newly computed layout and skips
    ''' work when all match. It starts opposite to frmStyle's default, so that the first layout is
    ''' not skipped on side alone.
    ''' </summary>
    Private frmStyleBak As UserStyle = UserStyle.Left

    ' 削除
    Private markBa(MaxBa) As Integer
    ''' <summary>
    ''' markBa flags (with 1) the cells ClearSameCards empties in one pass. markCount counts
    ''' matching pairs, so a cell can be counted in several pairs.
    ''' </summary>
    Private markCount As Integer

    ' ステージ全体
    Private leftCount As Integer
    ' ゲームステート
    Private gameState As GameStateType = GameStateType.None

    Private gameScore As Integer
    Private gameHiScore As Integer
    ''' <summary>
    ''' clearPoint collects the points of one chain of clears and is added to gameScore only when
    ''' the chain ends. clearChain is the pass number within that chain.
    ''' </summary>
    Private clearChain As Integer
    Private clearPoint As Integer
#End Region

    ''' <summary>
    ''' Copies the designer controls into the indexed arrays used everywhere else, loads saved data,
    ''' shows the start screen and starts both timers. Opening must follow the digit arrays because
    ''' it draws the scores. The first board layout waits for the Opening tick 500 ms later, which
    ''' is why the cells start hidden.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cardsInfo As CardsInfoStructure
        Dim no As Integer
        Dim fileDat As ClsDatFile

        frmWidth = Me.Size.Width
        frmHeight = Me.Size.Height
        TextBox1.Visible = False

        ' ボックス座標設定
        pctBa = New System.Windows.Forms.PictureBox(MaxBa - 1) {Me.pctBa01, Me.pctBa02, Me.pctBa03, Me.pctBa04, Me.pctBa05, Me.pctBa06, Me.pctBa07, Me.pctBa08, Me.pctBa09, Me.pctBa10, Me.pctBa11, Me.pctBa12, Me.pctBa13, Me.pctBa14, Me.pctBa15, Me.pctBa16, Me.pctBa17, Me.pctBa18, Me.pctBa19, Me.pctBa20, Me.pctBa21, Me.pctBa22, Me.pctBa23, Me.pctBa24, Me.pctBa25, Me.pctBa26, Me.pctBa27, Me.pctBa28, Me.pctBa29, Me.pctBa30}
        ' Every cell starts empty (-1) and hidden until ResizeForm places it.
        For no = 0 To pctBa.Length - 1
            pctBa(no).Tag = -1
            pctBa(no).Visible = False
        Next
        'アイコン座標設定
        pctCards = New System.Windows.Forms.PictureBox(MaxNumber) {Me.pctCard01, Me.pctCard02, Me.pctCard03, Me.pctCard04, Me.pctCard05, Me.pctCard06, Me.pctCard07, Me.pctCard08, Me.pctCard09, Me.pctCard12, Me.pctCard11}
        ' 選択座標設定
        pctSel = New System.Windows.Forms.PictureBox(MaxNumber) {Me.pctSel01, Me.pctSel02, Me.pctSel03, Me.pctSel04, Me.pctSel05, Me.pctSel06, Me.pctSel07, Me.pctSel08, Me.pctSel09, Me.pctSel10, Me.pctCard10}
        For no = 0 To pctSel.Length - 1
            pctSel(no).Tag = no
        Next

        ' ゲームの初期化
        For no = 0 To cardsAll.Length - 1
            ' Every slot gets an object, because ClearCards and Shuffle write into these entries
            ' without creating them.
            cardsAll(no) = New ClsCards(Int(no / 10), no Mod 4)
        Next
        ' These starting Tags are placeholders that NewGame and SetNextTag replace. They still
        ' matter, because the Opening tick calls UpdateCursorImage before the deal and casts them
        ' to CardsInfoStructure.
        pctCsrCard = New System.Windows.Forms.PictureBox() {Me.pctCursor1, Me.pctCursor2}
        pctNxtCard = New System.Windows.Forms.PictureBox() {Me.pctNext1, Me.pctNext2}
        cardsInfo.baIndex = 0 : cardsInfo.cardIndex = 0 : cardsInfo.cardNo = 0
        For no = 0 To pctCsrCard.Length - 1
            cardsInfo.cardIndex = no
            pctCsrCard(no).Tag = cardsInfo
            pctCsrCard(no).Visible = False

            cardsInfo.cardIndex = no + pctCsrCard.Length
            pctNxtCard(no).Tag = cardsInfo
            pctNxtCard(no).Visible = False
        Next

        ' アロー座標
        pctArrow = New System.Windows.Forms.PictureBox(MaxSuit - 1) {Me.pctArrowUp, Me.pctArrowDn, Me.pctArrowLt, Me.pctArrowRt}
        For no = 0 To timeArrow.Length - 1
            timeArrow(no) = 0
        Next

        ' 数字
        pctNum = New System.Windows.Forms.PictureBox(MaxNumber) {Me.pctNum0, Me.pctNum1, Me.pctNum2, Me.pctNum3, Me.pctNum4, Me.pctNum5, Me.pctNum6, Me.pctNum7, Me.pctNum8, Me.pctNum9, Me.pctNumA}
        For no = 0 To pctNum.Length - 1
            pctNum(no).Tag = no
        Next
        pctNumSc = New System.Windows.Forms.PictureBox(MaxBaX - 1) {Me.pctScore1, Me.pctScore2, Me.pctScore3, Me.pctScore4, Me.pctScore5}
        For no = 0 To pctNumSc.Length - 1
            pctNumSc(no).Tag = no
        Next
        pctNumHs = New System.Windows.Forms.PictureBox(MaxBaX - 1) {Me.pctHiSc1, Me.pctHiSc2, Me.pctHiSc3, Me.pctHiSc4, Me.pctHiSc5}
        For no = 0 To pctNumHs.Length - 1
            pctNumHs(no).Tag = no
        Next
        pctNumAdd = New System.Windows.Forms.PictureBox(MaxBaX - 1) {Me.pctNumAdd1, Me.pctNumAdd2, Me.pctNumAdd3, Me.pctNumAdd4, Me.pctNumAdd5}
        For no = 0 To pctNumAdd.Length - 1
            pctNumAdd(no).Tag = no
        Next

        ' 乱数
        rnd = New Random

        ' ファイルのロード
        fileDat = New ClsDatFile
        ' The high score and layout side come from the file before Opening draws the high score
        ' and before the first layout reads frmStyle.
        fileDat.fileNameDat = FileNameDat
        fileDat.LoadData()
        gameHiScore = fileDat.gameHiScore
        frmStyle = fileDat.frmStyle


        ' Start
        Opening()

        ' Timer1 Start
        TimStopDel()
        Timer1.Interval = 100
        Timer1.Enabled = True

        ' Sets timDelete to 500, so Timer1's Opening step (layout and deal) runs after five ticks
        ' of 100 ms.
        TimStartDel()
        ' Timer2 only ages the arrow press effect, one step per 100 ms.
        Timer2.Interval = 100
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns early until Load has recorded the form size, because the control arrays are filled
    ''' in Load as well. ResizeForm sets Width and Height, which raises this event again; its own
    ''' size check ends that second pass.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        DebugOut2("Form1_Resize")
        If frmWidth = 0 Then
            Exit Sub
        End If
        Call ResizeForm()
        Call UpdateCursorImage()
        Call UpdateScore()
        Call UpdateHiScore()
    End Sub

    ' フォームクローズ
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim fileDat As ClsDatFile

        ' Only this menu path writes the data file. A failed save shows a message and the form
        ' still closes.
        If MsgBox("終了しますか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' Timer1 is stopped first so that no timed game step runs while the file is written and
        ' the form closes.
        Timer1.Enabled = False

        fileDat = New ClsDatFile
        fileDat.fileNameDat = FileNameDat
        fileDat.gameHiScore = gameHiScore
        fileDat.frmStyle = frmStyle
        If fileDat.SaveData() = False Then MsgBox("Error:Cannot save data.", MsgBoxStyle.Exclamation)
        Close()
    End Sub
    ' アバウト
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Disabling Timer1 while the modal box is open holds any pending Fall or Clear step until
        ' the box is dismissed.
        Timer1.Enabled = False
        MsgBox(Title & ControlChars.NewLine & Version, _
         MsgBoxStyle.Information)
        Timer1.Enabled = True
    End Sub
    ' ゲームの開始
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Menu start. After confirmation, NextGame deals and enters Game state directly, without
        ' waiting on the Opening tick.
        NextGame(GameLevelType.Low)
    End Sub
    ' 画面配置
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' Toggling the side makes frmStyle differ from frmStyleBak, which lets ResizeForm pass its
        ' no-change check. The cursor is then moved onto the relocated cells and the digits are
        ' redrawn.
        If frmStyle = UserStyle.Right Then
            frmStyle = UserStyle.Left
        Else
            frmStyle = UserStyle.Right
        End If
        ResizeForm()
        UpdateCursorImage()
        UpdateScore()
        UpdateHiScore()
    End Sub
    ' 画面のサイズ変更
    Private Sub ResizeForm()
        ' Lays out every control from the primary screen size. ClsDisplaySize.Check supplies the
        ' form width, height, zoom and a Vertical or Horizontal style, and all positions follow
        ' from sizeBox and the first board cell. Any exception is shown in a message box, and the
        ' layout stops where it failed.
        Dim displaySize As ClsDisplaySize
        Dim PrimaryHeight As Integer
        Dim PrimaryWidth As Integer
        Dim no As Integer
        Dim posX As Integer
        Dim posY As Integer
        Dim posNextX() As Integer
        Dim posNextY() As Integer
        Dim dspStyle As ClsDisplaySize.Style
        Dim formWidth As Integer
        Dim formHeight As Integer
        Dim i As Integer

        Dim mx As Integer
        Dim my As Integer
        Dim zoom As Integer

        Try
            PrimaryHeight = Screen.PrimaryScreen.Bounds.Height
            PrimaryWidth = Screen.PrimaryScreen.Bounds.Width
            displaySize = New ClsDisplaySize
            DebugOut2("ResizeForm()")
            Call displaySize.Check(PrimaryWidth, PrimaryHeight)
            formWidth = displaySize.Width
            formHeight = displaySize.Height
            zoom = displaySize.Zoom
            dspStyle = displaySize.Type

            ' 表示は速度オーバーのため、除外
            If frmWidth = formWidth AndAlso frmHeight = formHeight AndAlso frmStyleBak = frmStyle Then
                DebugOut2("ResizeForm()exit")
                Exit Sub
            End If

            frmWidth = formWidth
            frmHeight = formHeight
            frmStyleBak = frmStyle

            ' 盤座標
            sizeBox = 32 * zoom

            ' Centres a block 6.5 cells wide and 7 tall. Example: width 240 and zoom 1 give
            ' sizeBox 32 and posBaX = (240 - 208) / 2 = 16; Vertical style with the Left side then
            ' adds 32, giving 48.
            posBaX = (formWidth - sizeBox * 6.5) / 2
            posBaY = (formHeight - sizeBox * 7) / 2
            Me.Height = formHeight
            Me.Width = formWidth

            If dspStyle = ClsDisplaySize.Style.Vertical Then
                If frmStyle = UserStyle.Left Then posBaX += sizeBox
            Else
                If frmStyle = UserStyle.Left Then posBaX += sizeBox * 1.25 Else posBaX += sizeBox * 0.25
                posBaY -= (sizeBox / 4)
            End If

            ' ボックス座標設定
            posY = posBaY
            no = 0

            ' Fills row by row, so no = (my - 1) * 5 + (mx - 1), matching the cell numbering used
            ' by every move and match check.
            For my = 1 To MaxBaY
                posX = posBaX
                For mx = 1 To MaxBaX
                    pctBa(no).Width = sizeBox
                    pctBa(no).Height = sizeBox
                    pctBa(no).Location = New Point(posX, posY)
                    pctBa(no).Visible = True
                    posX += sizeBox
                    no += 1
                Next
                posY += sizeBox
            Next

            ' 次の３ます座標
            ReDim posNextX(MaxSuit - 1)
            ReDim posNextY(MaxSuit - 1)
            ' Three preview slots are computed. The two pctNxtCard boxes use the first two, and
            ' slot 2 positions TextBox1 below them.
            If dspStyle = ClsDisplaySize.Style.Horizontal Then
                If (frmStyle = UserStyle.Left) Then
                    posX = pctBa(4).Location.X + sizeBox * 1.5
                Else
                    posX = pctBa(0).Location.X - sizeBox * 1.5
                End If

                posY = pctBa01.Location.Y
                posNextX(0) = posX : posNextY(0) = posY
                posNextX(1) = posX : posNextY(1) = posNextY(0) + sizeBox
                posNextX(2) = posX : posNextY(2) = posNextY(1) + sizeBox
            Else
                If (frmStyle = UserStyle.Left) Then
                    posX = pctBa(0).Location.X - sizeBox * 4 / 3
                Else
                    posX = pctBa(pctBa.Length - 1).Location.X + sizeBox * 4 / 3
                End If

                posY = pctBa(0).Location.Y - sizeBox
                posNextX(0) = posX : posNextY(0) = posY
                posNextX(1) = posX : posNextY(1) = posNextY(0) + sizeBox
                posNextX(2) = posX : posNextY(2) = posNextY(1) + sizeBox

            End If

            ' Cursor boxes are only sized here. UpdateCursorImage gives them their positions on
            ' the board cells.
            For i = 0 To pctNxtCard.Length - 1
                pctNxtCard(i).Width = sizeBox
                pctNxtCard(i).Height = sizeBox
                pctNxtCard(i).Location = New Point(posNextX(i), posNextY(i))
                pctNxtCard(i).Visible = True

                pctCsrCard(i).Width = sizeBox
                pctCsrCard(i).Height = sizeBox
            Next
            TextBox1.Location = New Point(posX, posNextY(2) + sizeBox)
            TextBox1.Width = sizeBox * 2

            ' スコア座標
            If dspStyle = ClsDisplaySize.Style.Horizontal Then
                If frmStyle = UserStyle.Left Then
                    posX = pctBa(0).Location.X - sizeBox * 2.5
                Else
                    posX = pctBa(4).Location.X + sizeBox * 1.5
                End If
            Else
                If (frmStyle = UserStyle.Left) Then
                    posX = pctBa01.Location.X + sizeBox * 3
                    posY = pctBa01.Location.Y - sizeBox * 4 / 3
                Else
                    posX = pctBa01.Location.X + sizeBox * 3
                    posY = pctBa01.Location.Y - sizeBox * 4 / 3
                End If

            End If

            pctScore.Width = sizeBox * 2
            pctScore.Height = sizeBox / 2
            pctScore.Location = New Point(posX, posY)
            ' Digits start 3/8 of a cell in, so five digits a quarter cell wide (1.25 cells) sit
            ' centred in the 2-cell label: 0.375 + 1.25 + 0.375 = 2.
            posX = posX + sizeBox * 3 / 8
            posY = pctScore.Location.Y + pctScore.Height
            For i = 0 To 4
                pctNumSc(i).Width = sizeBox / 4
                pctNumSc(i).Height = sizeBox / 2
                pctNumSc(i).Location = New Point(posX, posY)
                pctNumAdd(i).Visible = False
                pctNumAdd(i).Width = sizeBox / 4
                pctNumAdd(i).Height = sizeBox / 2
                ' The added-points digits sit an eighth of a cell right and a quarter cell down
                ' from the score digits. They stay hidden until UpdateScoreWithPoint shows them.
                pctNumAdd(i).Location = New Point(posX + sizeBox / 8, posY + sizeBox / 4)
                posX += pctNumSc(i).Width
            Next

            ' ハイスコア座標
            If dspStyle = ClsDisplaySize.Style.Horizontal Then
                posX = pctScore.Location.X
                posY = pctScore.Location.Y + pctScore.Height * 2
            Else
                If (frmStyle = UserStyle.Left) Then
                    posX = pctBa01.Location.X
                    posY = pctBa01.Location.Y - sizeBox * 4 / 3
                Else
                    posX = pctBa01.Location.X
                    posY = pctBa01.Location.Y - sizeBox * 4 / 3
                End If

            End If

            pctHiScore.Width = sizeBox * 2
            pctHiScore.Height = sizeBox / 2
            pctHiScore.Location = New Point(posX, posY)
            posX = posX + sizeBox * 3 / 8
            posY = posY + pctHiScore.Height
            For i = 0 To 4
                pctNumHs(i).Width = sizeBox / 4
                pctNumHs(i).Height = sizeBox / 2
                pctNumHs(i).Location = New Point(posX, posY)
                posX += pctNumHs(i).Width
            Next

            ' メッセージ
            pctMessage.Width = sizeBox * 2
            pctMessage.Height = sizeBox / 2
            ' Centres the message over the board. With sizeBox 32 the board is 160 by 192 and the
            ' message 64 by 16, so it sits 48 px right of and 88 px below the first cell.
            posX = pctBa01.Location.X + (sizeBox * MaxBaX - pctMessage.Width) / 2
            posY = pctBa01.Location.Y + (sizeBox * MaxBaY - pctMessage.Height) / 2
            pctMessage.Location = New Point(posX, posY)

            ' アロー座標

            If dspStyle = ClsDisplaySize.Style.Horizontal Then
                If frmStyle = UserStyle.Left Then
                    posX = pctBa(0).Location.X - sizeBox * 2.5
                Else
                    posX = pctBa(pctBa.Length - 1).Location.X + sizeBox * 1.5
                End If
            Else
                If (frmStyle = UserStyle.Left) Then
                    posX = pctBa(0).Location.X - sizeBox * 4 / 3
                Else
                    posX = pctBa(pctBa.Length - 1).Location.X + sizeBox * 4 / 3
                End If
            End If
            ' Arrows start 1.5 cells above the last row. In Horizontal style they form a diamond:
            ' left at (x, y), right one cell further right, up half a cell right of left and one
            ' cell higher, and down two cells below up. In Vertical style they stack in one
            ' column, from the top: up, right, left, down.
            posY = pctBa(pctBa.Length - 1).Location.Y - sizeBox * 1.5
            pctArrowLt.Width = sizeBox : pctArrowLt.Height = sizeBox
            pctArrowLt.Location = New Point(posX, posY)

            If dspStyle = ClsDisplaySize.Style.Horizontal Then posX = posX + sizeBox Else posY = posY - sizeBox
            pctArrowRt.Width = sizeBox : pctArrowRt.Height = sizeBox
            pctArrowRt.Location = New Point(posX, posY)
            If dspStyle = ClsDisplaySize.Style.Horizontal Then
                posY = posY - sizeBox
                posX = posX - sizeBox / 2
            Else
                posY = posY - sizeBox
            End If

            pctArrowUp.Width = sizeBox : pctArrowUp.Height = sizeBox
            pctArrowUp.Location = New Point(posX, posY)
            If dspStyle = ClsDisplaySize.Style.Horizontal Then posY = posY + sizeBox * 2 Else posY = posY + sizeBox * 3
            pctArrowDn.Width = sizeBox : pctArrowDn.Height = sizeBox
            pctArrowDn.Location = New Point(posX, posY)

        Catch ex As Exception
            MsgBox("ResizeForm:" & ex.Message)
        End Try
    End Sub

    ' ゲームの初期設定
    Private Sub Opening()

        ' Start-screen state. Once the Opening tick has dealt, Enter, Space or a cell click moves
        ' play to Game. Scores are reset and redrawn here, so pctNumHs and pctNum must already be
        ' filled.
        pctMessage.Image = pctStart.Image
        pctMessage.Visible = True

        gameState = GameStateType.Opening

        gameScore = 0
        clearPoint = 0
        leftCount = MaxCards
        UpdateHiScore()
        UpdateScore()
    End Sub

    ' ゲームの初期設定
    Private Sub NewGame()
        ' Clears the board, rebuilds and shuffles the deck, and records the shuffled order in
        ' noBackup. It then gives the preview deck cards 2 and 3 and the falling pair cards 0 and
        ' 1, both placed at cells 2 and 7. Called from the Opening tick, NextGame and KeyEnding;
        ' it resets gameScore but not clearPoint.
        Dim cardsInfo As CardsInfoStructure
        Dim no As Integer

        DebugOut2("NewGame()")
        ' cardsAll is filled in Load, and this stops a deal before that has happened.
        If cardsAll(0) Is Nothing Then
            MsgBox("error NewGame")
            Exit Sub
        End If

        ' 盤クリア
        Call MakeTable()

        ' カードクリア
        ClearCards()

        ' カードシャッフル
        Shuffle()

        Dim str As String = ""
        DebugOut2(MaxCards.ToString & " all cards ")
        For no = 0 To MaxCards - 1
            noBackup(no) = cardsAll(no).No
            str = str & noBackup(no).ToString & " "
            If no Mod 4 = 3 Then str = str & ControlChars.NewLine
        Next
        DebugOut2(str)
        DebugOut2(" end ")

        ' ネクストカード初期設定
        SetNextTag()

        ' カーソル設定
        For no = 0 To noBackup.Length - 1
            noBackup(no) = cardsAll(no).No
            str = str & noBackup(no).ToString & " "
            If no Mod 4 = 3 Then str = str & ControlChars.NewLine
        Next

        ' Cells 2 and 7 are column 2, rows 0 and 1. Piece 0 sits above piece 1, and every move
        ' shifts both by the same offset, so the pair stays vertical.
        cardsInfo.baIndex = 2 : cardsInfo.cardIndex = 0
        For no = 0 To pctCsrCard.Length - 1
            cardsInfo.cardNo = cardsAll(cardsInfo.cardIndex).No
            pctCsrCard(no).Tag = cardsInfo
            cardsInfo.baIndex += MaxBaX
            cardsInfo.cardIndex += 1

        Next
        'カーソル位置設定
        ' スコア初期化
        selCount = 0
        gameScore = 0
        UpdateScore()


        ' イメージ更新
        UpdateNextImage()
        UpdateCursorImage()
        For no = 0 To pctNxtCard.Length - 1
            pctCsrCard(no).Visible = True
            pctNxtCard(no).Visible = True
        Next
    End Sub

    ''' <summary>
    ''' The preview pair takes deck indices 2 and 3 at cells 2 and 7. NextCard copies these cells
    ''' into the cursor every turn and never changes them, so each new pair enters at the top of
    ''' column 2.
    ''' </summary>
    Private Sub SetNextTag()
        Dim no As Integer
        Dim cardsInfo As CardsInfoStructure

        cardsInfo.baIndex = 2 : cardsInfo.cardIndex = 2
        For no = 0 To pctNxtCard.Length - 1
            cardsInfo.cardNo = cardsAll(cardsInfo.cardIndex).No
            pctNxtCard(no).Tag = cardsInfo
            cardsInfo.baIndex += MaxBaX
            cardsInfo.cardIndex += 1
        Next
    End Sub

    ' カード初期設定
    Private Sub ClearCards()
        ' no is never assigned before use, so it relies on VB's default of 0 for a new local and
        ' walks entries 0 to 43.
        Dim no, i, j As Integer

        ' This gives four entries for each number 0 to 10, filling cardsAll 0 to 43. It must run
        ' before Shuffle, which only swaps existing numbers.
        For i = 0 To MaxNumber
            For j = 0 To MaxSuit - 1
                cardsAll(no).No = i
                cardsAll(no).Index = no
                cardsAll(no).Index1 = -1
                cardsAll(no).Index2 = -1
                cardsAll(no).State = ClsCards.stateCards.NON
                no += 1
            Next
        Next

    End Sub

    ' 次のゲーム
    Private Sub NextGame(ByVal level As GameLevelType)

        ' Declining leaves the current game untouched. Accepting deals (MakeTable runs again
        ' inside NewGame), enters Game state and hides the start or end message.
        If MsgBox("新しく始めますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        gameLevel = level

        ' 盤クリア
        Call MakeTable()

        ' ゲームの初期化
        Call NewGame()

        ' スタート
        gameState = GameStateType.Game

        gameScore = 0
        clearPoint = 0
        leftCount = MaxCards
        UpdateHiScore()
        UpdateScore()
        pctMessage.Visible = False


    End Sub

    ''' <summary>
    ''' Puts the numbers saved in noBackup back into the first 44 deck entries and marks each one
    ''' OMOTE, so the same deal can be replayed.
    ''' </summary>
    Private Sub RetryGame()
        Dim no As Integer

        For no = 0 To noBackup.Length - 1
            cardsAll(no).No = noBackup(no)
            cardsAll(no).State = ClsCards.stateCards.OMOTE
        Next
    End Sub

    ' シャッフル
    Private Sub Shuffle()
        ' Swaps the numbers of entries 0 to 39 with partners from Rand1(39), which range from 0 to
        ' 38. Entries 40 to 42 therefore keep number 10 from ClearCards, and entry 43 is then set
        ' to 9. Only the numbers move; index, links and state stay with their entries.
        Dim no As Integer
        Dim tmp As Integer
        Dim rand As Integer

        For no = 0 To 39
            rand = Rand1(39)
            If no <> rand Then
                tmp = cardsAll(no).No
                cardsAll(no).No = cardsAll(rand).No
                cardsAll(rand).No = tmp
            End If
        Next
        cardsAll(MaxCards - 1).No = 9
    End Sub

    'ハイスコア表示
    Private Sub UpdateHiScore()
        ' Draws five digits, most significant first, with leading zeros shown. DivideNumber5 keeps
        ' only the lowest five digits.
        Dim numarr() As Integer
        Dim no As Integer

        numarr = DivideNumber5(gameHiScore)
        For no = 0 To 4
            pctNumHs(no).Image = pctNum(numarr(no)).Image
        Next
    End Sub

    'スコア表示
    Private Sub UpdateScore()
        ' Also hides the added-points digits, so every call clears that display until
        ' UpdateScoreWithPoint shows it again.
        Dim numarr() As Integer
        Dim no As Integer

        numarr = DivideNumber5(gameScore)
        For no = 0 To 4
            pctNumSc(no).Image = pctNum(numarr(no)).Image
            pctNumAdd(no).Visible = False
        Next
    End Sub

    Private Sub UpdateScoreWithPoint()
        ' Redraws the score, then shows in pctNumAdd the pctNum image at index 10 followed by
        ' clearPoint without leading zeros, using only digits 1 to 4 of DivideNumber5. Example: 12
        ' gives 0,0,0,1,2; the zeros are skipped, so slot 1 shows 1 and slot 2 shows 2. With
        ' clearPoint 0, only the leading image appears.
        Dim addarr() As Integer
        Dim no As Integer
        Dim flg As Boolean = False

        UpdateScore()

        no = 0
        pctNumAdd(no).Image = pctNum(MaxNumber).Image
        pctNumAdd(no).Visible = True
        no = no + 1
        addarr = DivideNumber5(clearPoint)
        For nn As Integer = 1 To 4
            If flg = False AndAlso addarr(nn) <> 0 Then
                flg = True
            End If
            If flg Then
                pctNumAdd(no).Image = pctNum(addarr(nn)).Image
                pctNumAdd(no).Visible = True
                no = no + 1
            End If
        Next


    End Sub
    ' 次のカード を検索しインデックス設定 戻り値：古いテーブル　１：OK　
    Private Function NextCard() As Boolean
        ' Each cursor piece takes its preview's cell and deck index, and the preview moves two
        ' deck entries on. The method returns False as soon as a preview index would pass 43,
        ' writing nothing more; CursorNext then ends the stage, and NewGame writes fresh Tags
        ' before anything reads them again. It returns True otherwise, including after an
        ' exception has been shown.
        Dim pCurChip As CardsInfoStructure
        Dim pNxtChip As CardsInfoStructure
        Dim no As Integer

        DebugOut2("NextCard()")
        If cardsAll(0) Is Nothing Then
            MsgBox("error NextCard")
            Return True
        End If

        Try
            For no = 0 To pctNxtCard.Length - 1

                pCurChip = pctCsrCard(no).Tag
                pNxtChip = pctNxtCard(no).Tag
                pCurChip.baIndex = pNxtChip.baIndex
                pCurChip.cardIndex = pNxtChip.cardIndex

                pNxtChip.cardIndex += 2
                ' Example: with the preview at 40, the cursor gets 40 and the preview 42. On the
                ' next turn 42 + 2 = 44 > 43, so the method returns before piece 0's cursor Tag is
                ' written, and the preview Tag becomes the integer -1.
                If pNxtChip.cardIndex > MaxCards - 1 Then
                    pNxtChip.cardNo = -1
                    pctNxtCard(no).Tag = -1
                    Return False
                End If
                pCurChip.cardNo = cardsAll(pCurChip.cardIndex).No
                pNxtChip.cardNo = cardsAll(pNxtChip.cardIndex).No

                pctCsrCard(no).Tag = pCurChip
                pctNxtCard(no).Tag = pNxtChip
            Next

        Catch ex As Exception
            MsgBox("error NextCard:" & ex.Message)
        End Try
        Return True
    End Function

    ' クリア画面
    Private Sub UpdateClearImage()
        ' At stage end, gives both cursor boxes the blank image and moves them onto the preview
        ' slots.
        Dim no As Integer

        For no = 0 To pctCsrCard.Length - 1
            pctCsrCard(no).Image = pctCards(MaxNumber).Image
            pctCsrCard(no).Location = pctNxtCard(no).Location
        Next
    End Sub

    ' ネクストカードの更新
    Private Sub UpdateNextImage()
        ' Draws each preview from the cardNo in its Tag, so each Tag must hold a
        ' CardsInfoStructure here.
        Dim no As Integer
        Dim pNxtChip As CardsInfoStructure
        For no = 0 To pctNxtCard.Length - 1
            pNxtChip = pctNxtCard(no).Tag

            pctNxtCard(no).Image = pctCards(pNxtChip.cardNo).Image
        Next
    End Sub

    ' カーソルの更新
    Private Function UpdateCursorImage() As Boolean
        ' Puts both cursor pieces on their board cells with the selection image for their number.
        ' Returns True if either cell is already occupied; right after a new pair enters at cells
        ' 2 and 7, that means column 2 is blocked and CursorNext ends the game.
        Dim pCurChip As CardsInfoStructure
        Dim no As Integer
        Dim nn As Integer
        Dim ret As Boolean = False

        For no = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(no).Tag
            nn = pctBa(pCurChip.baIndex).Tag
            If nn > -1 Then ret = True ' すでにカードがある場合（ゲームオーバー）
            pctCsrCard(no).Image = pctSel(pCurChip.cardNo).Image
            pctCsrCard(no).Location = pctBa(pCurChip.baIndex).Location
        Next
        Return ret

    End Function

    ' 盤の初期化
    Private Sub MakeTable()
        ' Empties all 30 cells: each gets Tag -1 and the blank image pctCards(10).
        Dim no As Integer
        For no = 0 To MaxBa - 1
            pctBa(no).Tag = -1
            pctBa(no).Image = pctCards(MaxNumber).Image
        Next
    End Sub

    ' キーをおろした瞬間
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        KeyMain(e.KeyCode)
    End Sub
    Private Sub KeyMain(ByVal keycode As Integer)

        ' A key reaches only the handler for the current state. In Fall and Clear it is ignored,
        ' so the pair cannot move while Timer1 is fixing and clearing.
        Select Case gameState
            Case GameStateType.Opening
                KeyOpening(keycode)
            Case GameStateType.Game
                KeyGame(keycode)
            Case GameStateType.Ending
                KeyEnding(keycode)
        End Select

        ' R re-lays out and redraws the cursor in any state. The other keys listed here do nothing
        ' in this block.
        Select Case keycode
            Case Keys.Enter, Keys.Space

            Case Keys.R
                Me.ResizeForm()
                Me.UpdateCursorImage()
            Case Keys.N

            Case Else
        End Select
    End Sub

    ' オープニング
    Private Sub KeyOpening(ByVal keycode As Integer)
        Dim no As Integer

        ' Keys wait for the opening tick: leaving the Opening state before it would skip the deal.
        If timDelete > 0 Then Exit Sub
        ' Enter or Space hides the start message, shows the pair dealt by the Opening tick and
        ' starts play. The 500 ms set afterwards has no effect, because Timer1 does nothing in
        ' Game state.
        Select Case keycode
            Case Keys.Enter, Keys.Space
                pctMessage.Visible = False
                For no = 0 To pctCsrCard.Length - 1
                    pctCsrCard(no).Visible = True
                Next
                gameState = GameStateType.Game
                TimStartDel()

        End Select
    End Sub
    ' ゲーム中
    Private Sub KeyGame(ByVal keycode As Integer)
        ' Each key first shrinks its arrow, which PushArrow skips if the arrow is still pressed,
        ' and then starts the two-tick restore. Up, Z and X all exchange the two numbers of the
        ' pair. A Down press that cannot move the pair locks it instead.
        Select Case keycode
            Case Keys.Up, Keys.Z
                PushArrow(0)
                TimeStartArrow(0)
                CursorRotate(0)
            Case Keys.X
                PushArrow(0)
                TimeStartArrow(0)
                CursorRotate(1)
            Case Keys.Left
                PushArrow(2)
                TimeStartArrow(2)
                CursorLeft()
            Case Keys.Down
                PushArrow(1)
                TimeStartArrow(1)
                CursorDown()
            Case Keys.Right
                PushArrow(3)
                TimeStartArrow(3)
                CursorRight()
        End Select
    End Sub

    ' ゲームオーバー
    Private Sub KeyEnding(ByVal keycode As Integer)
        ' Enter or Space deals again at once. Unlike KeyOpening, this handler does not wait for
        ' timDelete, and Timer1 only counts down in Ending state.
        Select Case keycode
            Case Keys.Enter, Keys.Space
                pctMessage.Visible = False
                Call NewGame()
                gameState = GameStateType.Game
                TimStartDel()
        End Select
    End Sub

    'タイマー　共通
    Private Sub TimStopDel()
        timDelete = 0
    End Sub

    Private Sub TimStartDel()
        timDelete = 500
    End Sub

    ''' <summary>
    ''' Sets the 2000 ms wait used by StageClear. In Ending state, Timer1 merely counts it down.
    ''' </summary>
    Private Sub TimStartWait()
        timDelete = 2000
    End Sub

    ''' <summary>
    ''' Runs one state step each time timDelete reaches zero. After TimStartDel the ticks leave 400,
    ''' 300, 200, 100 and then 0, so the step runs on the fifth tick; timDelete = 10 runs on the
    ''' very next tick. Fall fixes the pair and drops tiles. Clear then repeats every 1000 ms while
    ''' passes keep removing matches, and once a pass finds none it banks clearPoint and brings in
    ''' the next pair.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If timDelete <= 0 Then Exit Sub
        timDelete = timDelete - Timer1.Interval
        If timDelete > 0 Then Exit Sub

        Select Case gameState
            Case GameStateType.Initialize
                DebugOut2("Initialize")

            Case GameStateType.Opening

                'フォームサイズ設定
                DebugOut2("Opening")
                ' The first layout and deal happen here rather than in Load. Afterwards timDelete
                ' stays at 0 or below, which unblocks KeyOpening.
                ResizeForm()
                UpdateCursorImage()
                NewGame()

            Case GameStateType.Game
            Case GameStateType.Pause


            Case GameStateType.Fall
                DebugOut2("Fix")
                ' Writes the pair onto the board and resets clearChain, then drops tiles until
                ' FallDown reports that nothing moved.
                CursorFix()
                While FallDown()

                End While
                gameState = GameStateType.Clear
                ' 10 ms is less than one tick, so the Clear step runs on the next tick.
                timDelete = 10

            Case GameStateType.Clear
                DebugOut2("Clear")
                ' A pass that removed cells drops the remaining tiles and waits 1000 ms before
                ' checking again, so chained clears score with a higher clearChain. The state
                ' stays Clear until a pass finds nothing.
                If ClearSameCards() Then
                    DebugOut2("Fall")
                    While FallDown()

                    End While
                    timDelete = 1000
                Else
                    DebugOut2("Fall")


                    gameScore = gameScore + clearPoint
                    UpdateScore()
                    clearPoint = 0
                    gameState = GameStateType.Game
                    DebugOut2("Next")
                    CursorNext()
                End If

            Case GameStateType.Ending

        End Select

    End Sub

    ''' <summary>
    ''' Two Timer2 ticks, about 200 ms, before NormalArrow restores this arrow.
    ''' </summary>
    Private Sub TimeStartArrow(ByVal no As Integer)
        timeArrow(no) = 2
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim no As Integer
        ' Counts each pressed arrow down and restores it exactly when it reaches zero. Because
        ' PushArrow only shrinks an arrow whose count is 0, each shrink gets exactly one restore.
        For no = 0 To timeArrow.Length - 1
            If timeArrow(no) > 0 Then
                timeArrow(no) -= 1
                If timeArrow(no) = 0 Then
                    NormalArrow(no)
                End If
            End If
        Next
    End Sub


    ' 下にある空間に落とす
    Private Function FallDown() As Boolean
        ' Makes one top-to-bottom pass over cells 0 to 24, moving each tile into an empty cell
        ' directly below it. A tile moved into the next row is visited again later in the same
        ' pass, so it can fall several rows at once. Example: a tile at cell 0 with cells 5 and 10
        ' empty lands in 10 in one pass. Returns True if anything moved, so callers loop until it
        ' returns False.
        Dim no As Integer
        Dim noNxt As Integer
        Dim noVal As Integer
        Dim valNxt As Integer
        Dim ret As Boolean = False

        For no = 0 To MaxBa - MaxBaX - 1
            noNxt = no + MaxBaX
            noVal = pctBa(no).Tag
            valNxt = pctBa(noNxt).Tag
            If noVal >= 0 AndAlso valNxt < 0 Then
                pctBa(noNxt).Tag = noVal
                pctBa(noNxt).Image = pctBa(no).Image
                pctBa(no).Tag = -1
                pctBa(no).Image = pctCards(MaxNumber).Image

                ret = True
            End If

        Next
        FallDown = ret
    End Function

    '同じカードを検索し、削除フラグを設定
    Private Function ClearSameCards() As Boolean
        ' For each occupied cell, compares four neighbours: right, below, up-right and down-right.
        ' Together these cover all eight directions once, since the other four are the same checks
        ' seen from the neighbouring cell. An equal pair flags both cells; flagged cells are
        ' emptied, and each one adds 2 ^ clearChain to clearPoint. Example: a 4 at cell 12 and a 4
        ' at cell 8 match through the up-right check. Returns True when any pair matched.
        Dim v0 As Integer
        Dim v1 As Integer
        Dim v2 As Integer
        Dim v3 As Integer
        Dim v4 As Integer
        Dim no() As Integer
        Dim no0, no1, noOld, mm As Integer
        Dim retOver As Boolean = False
        Dim str As String
        ReDim no((4 + 1))

        ' 一度クリア
        For no0 = 0 To MaxBa - 1
            markBa(no0) = 0
        Next
        markCount = 0

        For noOld = 0 To MaxBa - 1 Step MaxBaX
            For no1 = 0 To MaxBaX - 1
                v0 = pctBa(noOld + no1).Tag
                no(2) = noOld + no1 + 1
                ' The rightmost column (no1 = 4) has no right or diagonal neighbour. Without this
                ' check, the next index would wrap to the first cell of the following row.
                If no1 Mod MaxBaX = MaxBaX - 1 Then v1 = -1 Else v1 = pctBa(no(2)).Tag
                no(3) = noOld + no1 + MaxBaX
                If noOld + MaxBaX < MaxBa Then
                    v2 = pctBa(no(3)).Tag
                Else
                    v2 = -1
                End If

                If no1 Mod MaxBaX = MaxBaX - 1 Then
                    v3 = -1
                    v4 = -1
                Else
                    no(4) = noOld + no1 - MaxBaX + 1
                    ' In the top row the up-right index is negative, and in the bottom row the
                    ' down-right index is 30 or more; both are treated as no neighbour.
                    If no(4) < 0 Then v3 = -1 Else v3 = pctBa(no(4)).Tag
                    no(5) = noOld + no1 + MaxBaX + 1
                    If no(5) >= MaxBa Then v4 = -1 Else v4 = pctBa(no(5)).Tag
                End If

                If v0 >= 0 Then
                    '横にとなりあわせをつける
                    If v0 = v1 Then
                        ' クリア　位置を記録
                        markBa(noOld + no1) = 1
                        markBa(noOld + no1 + 1) = 1
                        markCount += 1
                    End If
                    ' 縦に隣り合わせ
                    If v0 = v2 Then
                        ' クリア　位置を記録
                        markBa(noOld + no1) = 1
                        markBa(noOld + no1 + MaxBaX) = 1
                        markCount += 1
                    End If
                    ' 斜め１２
                    If v0 = v3 Then
                        ' クリア　位置を記録
                        markBa(noOld + no1) = 1
                        markBa(no(4)) = 1
                        markCount += 1
                    End If
                    ' 斜め１２
                    If v0 = v4 Then
                        ' クリア　位置を記録
                        markBa(noOld + no1) = 1
                        markBa(no(5)) = 1
                        markCount += 1
                    End If
                End If
            Next
        Next

        If markCount > 0 Then
            ' clearChain is set to 0 in CursorFix and goes up once per pass that clears
            ' something, before points are counted. So the first pass scores 2 per cell, the
            ' second 4 and the third 8.
            clearChain += 1
        End If

        If markCount > 0 Then retOver = True Else retOver = False
        str = ""
        For mm = 0 To MaxBa - 1
            str = str & " " & markBa(mm).ToString
            If mm Mod 5 = 5 Then
                DebugOut2(str)
                str = ""
            End If

            ' Points are added per flagged cell, so a cell in two matching pairs still scores
            ' once. Example: three equal numbers in a row in the first pass flag 3 cells and add 3
            ' * 2 = 6.
            If markBa(mm) > 0 Then
                pctBa(mm).Image = pctCards(MaxNumber).Image
                pctBa(mm).Tag = -1
                clearPoint += 2 ^ clearChain
            End If
        Next
        ' Runs even when nothing matched, so the added-points display is refreshed on every pass.
        UpdateScoreWithPoint()
        Return retOver
    End Function

    ' カーソルを固定する
    Private Function CursorFix() As Integer
        ' Copies each piece's number into its board cell's Tag and image and hides the cursor.
        ' clearChain returns to 0, so the Clear passes that follow start at 2 points per cell.
        ' Always returns 0.
        Dim no As Integer
        Dim stt As Integer = 0

        Dim pCurChip As CardsInfoStructure
        For no = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(no).Tag
            pctCsrCard(no).Visible = False
            pctBa(pCurChip.baIndex).Tag = pCurChip.cardNo
            pctBa(pCurChip.baIndex).Image = pctCards(pCurChip.cardNo).Image
        Next
        clearChain = 0
        Return stt
    End Function

    ' ゲームオーバー or ゲームクリア
    Private Sub StageClear(ByVal msg As MessageNo)

        ' Shows the clear or game-over picture, moves to Ending, and raises and redraws
        ' gameHiScore if the score beat it.
        Call UpdateClearImage()

        ' メッセージ
        If msg = MessageNo.Clear Then
            pctMessage.Image = pctClear.Image
        Else
            pctMessage.Image = pctOver.Image
        End If

        pctMessage.Visible = True

        ' ゲームオーバー　ステートに遷移
        gameState = GameStateType.Ending
        If gameHiScore < gameScore Then
            gameHiScore = gameScore
            UpdateHiScore()

        End If
        TimStartWait()
        DebugOut2("ステージクリア")
    End Sub

    ' カーソルを次に進める
    Private Function CursorNext() As Integer
        ' Hides the pair, advances the deck, redraws the preview and then places the new pair. An
        ' exhausted deck leads to the clear screen and a blocked entry cell to the game-over
        ' screen; both return -1, and 0 means play continues.
        Dim no As Integer
        Dim stt As Integer = 0
        For no = 0 To pctCsrCard.Length - 1
            pctCsrCard(no).Visible = False
        Next
        ' 次のカードを作注する
        If NextCard() = False Then
            StageClear(MessageNo.Clear) ' 疑似処理
            Return -1
        End If

        UpdateNextImage()

        If UpdateCursorImage() Then
            StageClear(MessageNo.Over) ' 疑似処理
            Return -1
        End If
        For no = 0 To pctCsrCard.Length - 1
            pctCsrCard(no).Visible = True
        Next

        Return stt
    End Function

    ' カーソル回転
    Private Function CursorRotate(ByVal sw As Integer) As Integer
        ' Records each slot's cell, swaps the two Tags, then gives each slot back its recorded
        ' cell. The cards trade places while the cells stay put, so 3 above 7 becomes 7 above 3,
        ' and cardIndex travels with its card. Both values of sw make the same exchange.
        Dim no As Integer
        Dim stt As Integer = 0
        Dim ba(pctCsrCard.Length) As Integer
        Dim i As Integer
        Dim pCurChip As CardsInfoStructure
        DebugOut2("CursorRotate " & sw)

        For no = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(no).Tag
            ba(no) = pCurChip.baIndex
        Next

        If sw = 0 Then
            ' pctCursor1 and pctCursor2 are the same boxes as pctCsrCard(0) and pctCsrCard(1), as
            ' set in Load.
            pCurChip = pctCursor2.Tag
            pctCursor2.Tag = pctCursor1.Tag
            pctCursor1.Tag = pCurChip
        Else
            pCurChip = pctCursor1.Tag
            pctCursor1.Tag = pctCursor2.Tag
            pctCursor2.Tag = pCurChip
        End If

        For i = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(i).Tag
            pCurChip.baIndex = ba(i)
            pctCsrCard(i).Image = pctSel(pCurChip.cardNo).Image
            pctCsrCard(i).Location = pctBa(pCurChip.baIndex).Location
            pctCsrCard(i).Tag = pCurChip
            DebugOut2(pCurChip.cardIndex & " " & pCurChip.cardNo & ControlChars.NewLine)
        Next

        Return -1
    End Function
    ' カーソル左にうごかす
    Private Function CursorLeft() As Integer
        ' Both pieces are checked before either moves, so the pair moves only when both target
        ' cells are free. csrChg holds each piece's offset (-1). Returns 0 when blocked and -1
        ' after moving.
        Dim csrChg(3) As Integer
        Dim no As Integer

        Dim pCurChip As CardsInfoStructure
        DebugOut2("CursorLeft()")

        For no = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(no).Tag
            csrChg(no) = MoveLeft(pCurChip.baIndex)
            If csrChg(no) = 0 Then Return 0
        Next

        For no = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(no).Tag
            pCurChip.baIndex += csrChg(no)
            pctCsrCard(no).Image = pctSel(pCurChip.cardNo).Image
            pctCsrCard(no).Location = pctBa(pCurChip.baIndex).Location
            pctCsrCard(no).Tag = pCurChip
        Next

        CursorLeft = -1

    End Function

    ' カーソル右に移動
    Private Function CursorRight() As Integer
        ' Same two-phase check as CursorLeft, with an offset of +1 per piece.
        Dim csrChg(3) As Integer
        Dim no As Integer
        Dim pCurChip As CardsInfoStructure

        DebugOut2("CursorRight()")

        ' 移動可能かどうかの確認
        For no = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(no).Tag
            csrChg(no) = MoveRight(pCurChip.baIndex)
            If csrChg(no) = 0 Then Return 0
        Next

        ' 移動
        For no = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(no).Tag
            pCurChip.baIndex += csrChg(no)
            pctCsrCard(no).Image = pctSel(pCurChip.cardNo).Image
            pctCsrCard(no).Location = pctBa(pCurChip.baIndex).Location
            pctCsrCard(no).Tag = pCurChip
        Next

        CursorRight = -1
    End Function

    ' カーソル下に移動
    Private Function CursorDown() As Integer
        ' The pair descends only on Down presses, since Timer1 does nothing in Game state.
        Dim no As Integer
        Dim csrChg(3) As Integer
        Dim pCurChip As CardsInfoStructure
        DebugOut2("CursorDown()")

        ' 動くことが可能かどうかの確認
        For no = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(no).Tag
            csrChg(no) = MoveDown(pCurChip.baIndex)
            ' A blocked move does not move the pair; it locks it instead. The state becomes Fall,
            ' and the fix runs 500 ms later on Timer1.
            If csrChg(no) = 0 Then
                gameState = GameStateType.Fall
                TimStartDel()
                Return 0
            End If
        Next

        ' 移動
        For no = 0 To pctCsrCard.Length - 1
            pCurChip = pctCsrCard(no).Tag
            pCurChip.baIndex += csrChg(no)
            pctCsrCard(no).Image = pctSel(pCurChip.cardNo).Image
            pctCsrCard(no).Location = pctBa(pCurChip.baIndex).Location
            pctCsrCard(no).Tag = pCurChip
        Next

        Return -1
    End Function

    ''' <summary>
    ''' Returns -1 for one step left, or 0 when the cell is in column 0 or the cell to its left
    ''' holds a tile. Example: cell 10 is in column 0, so 0; cell 11 with cell 10 empty gives -1.
    ''' Only board Tags are read, so the pair's other piece never blocks.
    ''' </summary>
    Private Function MoveLeft(ByVal no As Integer)
        Dim nn As Integer
        Dim num As Integer = 0

        If no Mod MaxBaX <> 0 Then
            nn = pctBa(no - 1).Tag
            If nn < 0 Then num = -1
        End If
        Return num
    End Function

    ''' <summary>
    ''' Returns +1 unless the cell is in column 4 or the cell to its right is occupied.
    ''' </summary>
    Private Function MoveRight(ByVal no As Integer)
        Dim nn As Integer
        Dim num As Integer = 0
        If no Mod MaxBaX <> MaxBaX - 1 Then
            nn = pctBa(no + 1).Tag
            If nn < 0 Then num = 1
        End If
        Return num
    End Function

    ''' <summary>
    ''' Returns +5 (one row down) when the cell is not in the bottom row (cells 25 to 29) and the
    ''' cell below is empty, otherwise 0.
    ''' </summary>
    Private Function MoveDown(ByVal no As Integer)
        Dim nn As Integer
        Dim num As Integer = 0
        If no < MaxBa - MaxBaX Then
            nn = pctBa(no + MaxBaX).Tag
            If nn < 0 Then num = MaxBaX
        End If
        Return num
    End Function

    ' 乱数を生成する
    Private Function Rand1(ByVal max As Integer) As Integer
        ' Random.Next(max) returns a value from 0 to max - 1.
        Rand1 = rnd.Next(max)
    End Function

    Private Sub DebugOut2(ByVal str As String)
        ' Puts the newest message first in the hidden TextBox1; the text only ever grows.
        TextBox1.Text = str & ControlChars.NewLine & TextBox1.Text
    End Sub
    Private Sub PushArrow(ByVal no As Integer)
        Dim w As Integer
        Dim h As Integer

        ' An arrow that is still pressed is left alone, so a quick repeat does not shrink and
        ' shift it twice.
        If timeArrow(no) > 0 Then Exit Sub
        ' Example with sizeBox 32: the arrow moves 5 px right and down and becomes 21 px square,
        ' staying centred. NormalArrow moves it back by the same 5 px.
        w = pctArrow(no).Location.X + sizeBox / 3 / 2
        h = pctArrow(no).Location.Y + sizeBox / 3 / 2
        pctArrow(no).Location = New Point(w, h)
        pctArrow(no).Width = sizeBox * 2 / 3 : pctArrow(no).Height = sizeBox * 2 / 3

    End Sub

    ''' <summary>
    ''' Reverses PushArrow's shift and restores full size. It must run once per shrink, which
    ''' Timer2's countdown guarantees.
    ''' </summary>
    Private Sub NormalArrow(ByVal no As Integer)
        Dim w As Integer
        Dim h As Integer
        w = pctArrow(no).Location.X - sizeBox / 3 / 2
        h = pctArrow(no).Location.Y - sizeBox / 3 / 2
        pctArrow(no).Location = New Point(w, h)
        pctArrow(no).Width = sizeBox : pctArrow(no).Height = sizeBox

    End Sub

    ''' <summary>
    ''' Mouse presses on the arrow images go through KeyMain as the matching key, so they follow the
    ''' same state rules as the keyboard.
    ''' </summary>
    Private Sub pctArrowLt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctArrowLt.MouseDown
        KeyMain(Keys.Left)
    End Sub

    Private Sub pctArrowRt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctArrowRt.MouseDown
        KeyMain(Keys.Right)
    End Sub

    Private Sub pctArrowDn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctArrowDn.MouseDown
        KeyMain(Keys.Down)
    End Sub

    Private Sub pctArrowUp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pctArrowUp.MouseDown
        KeyMain(Keys.Up)
    End Sub

    Private Sub pctTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        KeyMain(Keys.Enter)
    End Sub
    Public Shared Function GetAppPath()
        Return System.IO.Path.GetDirectoryName( _
        System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    ''' <summary>
    ''' A click on any board cell acts as Enter: it starts play from the opening or ending screen
    ''' and does nothing during a game.
    ''' </summary>
    Private Sub pctBa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pctBa01.Click, pctBa02.Click, pctBa03.Click, pctBa04.Click, pctBa05.Click, pctBa06.Click, pctBa07.Click, pctBa08.Click, pctBa09.Click, pctBa10.Click, pctBa11.Click, pctBa12.Click, pctBa13.Click, _
                            pctBa14.Click, pctBa15.Click, pctBa16.Click, pctBa17.Click, pctBa18.Click, pctBa19.Click, pctBa20.Click, pctBa21.Click, _
                            pctBa22.Click, pctBa23.Click, pctBa24.Click, pctBa25.Click, pctBa26.Click, pctBa27.Click, pctBa28.Click, pctBa29.Click, pctBa30.Click
        KeyMain(Keys.Enter)
    End Sub
    ' サウンドの再生
    Private Sub PlaySG(ByVal no As SoundNo)
        ' Does nothing unless the sound menu item is checked. Otherwise it maps the SoundNo to a
        ' wave file and plays it through a new Sound object.
        Dim file As String

        If MenuItem6.Checked = False Then Exit Sub

        Select Case no
            Case SoundNo.Down
                file = "D:\User\pro\VellaRel\same\wave\kon.wav"

            Case SoundNo.Role
                file = "D:\User\pro\VellaRel\same\wave\kurun.wav"

            Case SoundNo.Over
                file = "D:\User\pro\VellaRel\same\wave\kwanwv.wav"

            Case SoundNo.Clear
                file = "D:\User\pro\VellaRel\same\wave\wanapon.wav"

            Case Else
                Exit Sub

        End Select

        Dim sound As New Sound(file)
        sound.Play()

    End Sub
    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        ' Toggling this check is the only sound setting, and PlaySG reads it on every call.
        Dim item As System.Windows.Forms.MenuItem = sender
        If item.Checked = False Then
            item.Checked = True
        Else
            item.Checked = False
        End If

    End Sub

    Private Function DivideNumber5(ByVal n As Integer) As Integer()
        ' Splits n into decimal digits, filling indices 4 down to 0 so the most significant digit
        ' lands at index 0; the sixth element, at index 5, stays 0. Example: 1234 gives 0,1,2,3,4.
        ' Digits above the fifth are dropped, so 123456 comes out as 2,3,4,5,6.
        Dim nn As Integer
        Dim no As Integer = 4
        Dim numarr(4 + 1) As Integer
        Dim num As Integer
        nn = n

        For no = 4 To 0 Step -1

            If n = 0 Then
                numarr(no) = 0
            Else
                num = Int(n / 10)
                ' n - num * MaxNumber is the last digit only because MaxNumber is 10, the same
                ' base used in the division above.
                numarr(no) = n - num * MaxNumber

                If numarr(no) > 9 Or numarr(no) < 0 Then
                    MsgBox(n.ToString & "," & num.ToString & "," & numarr(no).ToString)
                End If
                n = num
            End If
        Next
        DivideNumber5 = numarr
    End Function

End Class
