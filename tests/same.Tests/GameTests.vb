Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit makes a new instance for each test, so the constructor and Dispose delete Colums.dat
''' before and after every test; parallel runs are off because all tests share that file and the
''' open forms.
''' </summary>
Public Class GameTests
    Implements IDisposable

    ''' <summary>
    ''' Every form made by Game is kept here and disposed with the test, so no window outlives it.
    ''' </summary>
    Private ReadOnly forms As New List(Of GameForm)

    Public Sub New()
        RemoveDat()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        forms.ForEach(Sub(f) f.Dispose())
        RemoveDat()
    End Sub

    Private Shared Sub RemoveDat()
        If File.Exists(GameForm.DatPath) Then File.Delete(GameForm.DatPath)
        ' The cannot-save test puts an empty directory at the dat path, so it is removed here too.
        If Directory.Exists(GameForm.DatPath) Then Directory.Delete(GameForm.DatPath)
    End Sub

    Private Shared Sub StoreDat(ByVal hiScore As Integer, ByVal side As UserStyle)
        Dim dat As New ClsDatFile With {.fileNameDat = "Colums.dat", .gameHiScore = hiScore, .frmStyle = side}
        ' Saved through the game's own ClsDatFile and file name, so a new form's start shows it; a
        ' failed write stops the test here.
        Assert.True(dat.SaveData())
    End Sub

    ' A game past the opening tick; begun with Enter unless told otherwise.
    Private Function Game(Optional ByVal begin As Boolean = True) As GameForm
        Dim f As New GameForm
        forms.Add(f)
        If begin Then f.Press(Keys.Enter)
        Return f
    End Function

    Private Shared Function Empty() As Integer()
        ' Thirty cells in six rows of five, numbered row * 5 + column; -1 marks an empty cell in
        ' what Board reads.
        Return Enumerable.Repeat(-1, 30).ToArray()
    End Function

    Private Shared Function ArrowsOnLeft(ByVal f As GameForm) As Boolean
        Return f.pctArrowRt.Right <= f.Cell(0).Left
    End Function

    <Fact>
    Public Sub StartLaysOutEmptyBoardNextPairAndStoredHighScore()
        StoreDat(345, UserStyle.Right)
        Dim f = Game(False)

        Assert.All(Enumerable.Range(0, 30), Sub(i) Assert.True(f.Cell(i).Visible))
        Assert.Equal(Empty(), f.Board())
        Assert.True(f.pctNext1.Visible AndAlso f.pctNext2.Visible)
        Assert.DoesNotContain(-1, f.NextPair())
        ' The high score comes from the file StoreDat wrote, since no game has scored yet.
        Assert.Equal(345, f.HiScore())
        Assert.Equal(0, f.Score())
        Assert.True(f.pctMessage.Visible)
    End Sub

    <Fact>
    Public Sub EnterOrBoardClickBeginsPlay()
        ' Both ways of beginning are tried, each on a fresh form; cell 17 is row 3, column 2.
        For Each begin As Action(Of GameForm) In {Sub(g As GameForm) g.Press(Keys.Enter), Sub(g As GameForm) g.ClickCell(17)}
            Dim f = Game(False)
            ' Before play begins the arrow keys are ignored, so the pair stays at entry cell 2,
            ' the middle column of the top row.
            f.Press(Keys.Left)
            Assert.Equal(2, f.PairCell())

            begin(f)
            Assert.False(f.pctMessage.Visible)
            Assert.True(f.pctCursor1.Visible AndAlso f.pctCursor2.Visible)
            f.Press(Keys.Left)
            Assert.Equal(1, f.PairCell())
        Next
    End Sub

    <Fact>
    Public Sub LeftAndRightMoveOneCellButNotPastEdgeOrTakenCell()
        Dim f = Game()
        f.Press(Keys.Left)
        Assert.Equal(1, f.PairCell())
        ' These are two more Lefts from column 1: the first reaches 0, and the edge stops the
        ' second.
        f.Press(Keys.Left) : f.Press(Keys.Left)
        Assert.Equal(0, f.PairCell())

        ' Five Rights from column 0 stop at column 4, one short of the count.
        For i As Integer = 1 To 5
            f.Press(Keys.Right)
        Next
        Assert.Equal(4, f.PairCell())

        ' The pair's top card is at 4 and its bottom card at 9; cell 8, beside the bottom card,
        ' now holds a 3, so Left is refused.
        f.Put(8, 3)
        f.Press(Keys.Left)
        Assert.Equal(4, f.PairCell())
    End Sub

    <Fact>
    Public Sub UpSwapsThePairsCards()
        Dim f = Game()
        Dim pair = f.Pair()
        f.Press(Keys.Up)
        Assert.Equal({pair(1), pair(0)}, f.Pair())
        Assert.Equal(2, f.PairCell())
    End Sub

    <Fact>
    Public Sub DroppedPairStandsOnTheBottomAndTheNextPairComesIn()
        Dim f = Game()
        Dim pair = f.Pair()
        Dim nextPair = f.NextPair()
        ' Each Down moves one row, 2 to 7, 12, 17 and 22; the fifth press is refused because the
        ' bottom card already sits on 27, the last row.
        For i As Integer = 1 To 5
            f.Press(Keys.Down)
        Next
        Assert.Equal(22, f.PairCell())

        ' Five ticks land the pair: the top card's number goes in 22 and the bottom's in 27, and
        ' the cursor hides until the next pair.
        f.Tick(5)
        Assert.Equal(pair(0), f.Cell(22).Tag)
        Assert.Equal(pair(1), f.Cell(27).Tag)
        Assert.False(f.pctCursor1.Visible)

        f.Drop()
        Assert.True(f.pctCursor1.Visible)
        Assert.Equal(2, f.PairCell())
        ' The pair that comes in is the one shown as next before the first drop.
        Assert.Equal(nextPair, f.Pair())
    End Sub

    ' The pair lands on cells 22 (a) and 27 (b), beside a at 21 and b at 26: the first pass clears
    ' those four cells whether or not a and b are equal. y at 16 then falls to 26, beside y at 25,
    ' and z at 11 falls to 21: the second pass clears the two y. Each pass shows the points so far.
    <Fact>
    Public Sub ChainScoresTwoPerCellOnTheFirstPassAndFourOnTheSecond()
        Dim f = Game()
        Dim a = f.Pair()(0), b = f.Pair()(1)
        ' Others leaves out a and b, so y and z differ from both and from each other.
        Dim y = GameForm.Others(a, b)(0), z = GameForm.Others(a, b)(1)
        f.Put(21, a) : f.Put(26, b) : f.Put(25, y) : f.Put(16, y) : f.Put(11, z)

        For i As Integer = 1 To 5
            f.Press(Keys.Down)
        Next
        ' After six ticks the first pass shows four cells at 2 points each, +8.
        f.Tick(6)
        Assert.Equal("+8", f.AddedPoints())
        ' Ten ticks later the second pass adds the two y at 4 points each; the box shows the
        ' running total, +16.
        f.Tick(10)
        Assert.Equal("+16", f.AddedPoints())
        f.Tick(10)

        Assert.Equal(2 * 4 + 4 * 2, f.Score())
        Dim expected = Empty()
        ' With the y at 25 and 26 gone, z drops again from 21 to 26 and matches nothing.
        expected(26) = z
        Assert.Equal(expected, f.Board())
    End Sub

    ' Equal numbers clear where they touch across, down or diagonally, the top row included; equal
    ' numbers two cells apart, or at the ends of two rows, stay. The pair lands in column 2 and
    ' touches none of the others.
    <Fact>
    Public Sub EqualNumbersClearOnlyWhereTheyTouch()
        Dim f = Game()
        ' Others leaves out the pair's numbers, so no v equals a card of the pair and the landed
        ' cards can't match their neighbours.
        Dim v() As Integer = GameForm.Others(f.Pair())
        ' v(0) at cells 1 and 5 touch diagonally across the top row; v(5) over v(5) in column 3;
        ' v(0) at cell 4 ends row 0 before cell 5 begins row 1. Column 2 is left to the pair.
        Dim layout(,) As Integer = {
            {-1, 0, -1, -1, 0},
            {0, 3, -1, -1, 6},
            {1, 4, -1, -1, 7},
            {2, 3, -1, -1, 6},
            {1, 4, -1, 5, 7},
            {2, 3, -1, 5, 6}}
        Dim board = Empty()
        For i As Integer = 0 To 29
            ' i \ 5 is the row and i Mod 5 the column, so layout(4, 3) = 5 puts v(5) in cell 23.
            If layout(i \ 5, i Mod 5) >= 0 Then board(i) = v(layout(i \ 5, i Mod 5))
        Next
        For i As Integer = 0 To 29
            f.Put(i, board(i))
        Next

        f.Drop()

        ' Cells 1 and 5 touch diagonally, and 23 sits over 28 in column 3; no card stands above
        ' any of them, so nothing falls and every other cell keeps its number.
        For Each cleared In {1, 5, 23, 28}
            board(cleared) = -1
        Next
        Dim shown = f.Board()
        For Each column2 In {2, 7, 12, 17, 22, 27}
            ' Column 2 holds whatever the pair left there, cleared or not, so it is read back from
            ' the form.
            board(column2) = shown(column2)
        Next
        Assert.Equal(board, shown)
    End Sub

    ' The pair (a, b) lands on cells 2 and 7 above a full column 2; b at 8 clears with b, a falls
    ' to 7, and the next pair can't enter.
    <Fact>
    Public Sub TakenEntryCellsEndTheGameAndTheHighScoreKeepsTheBest()
        Dim f = Game()
        ' An equal pair would clear where it lands and leave cells 2 and 7 free.
        f.DropEqualPairsAside()
        Dim a = f.Pair()(0), b = f.Pair()(1)
        Dim fill = GameForm.Others(a, b)
        For row As Integer = 2 To 5
            ' Rows 2 to 5 alternate fill(0) and fill(1) in column 2 and fill(2) and fill(3) in
            ' column 3, so no two filled cells match across, down or diagonally.
            f.Put(row * 5 + 2, fill(row Mod 2))
            f.Put(row * 5 + 3, fill(2 + row Mod 2))
        Next
        f.Put(8, b)

        f.Drop()

        Dim firstScore = f.Score()
        ' The score is at least the two b at 2 points each; the equal pairs dropped aside may have
        ' scored too.
        Assert.True(firstScore >= 4)
        Assert.True(f.pctMessage.Visible)
        Assert.Same(f.pctOver.Image, f.pctMessage.Image)
        ' No dat file exists, so the high score started at 0 and the game over takes the first
        ' score.
        Assert.Equal(firstScore, f.HiScore())

        f.Press(Keys.Enter)
        Assert.False(f.pctMessage.Visible)
        Assert.Equal(Empty(), f.Board())
        Assert.Equal(0, f.Score())
        Assert.Equal(2, f.PairCell())

        f.DropEqualPairsAside()
        fill = GameForm.Others(f.Pair())
        For row As Integer = 2 To 5
            ' Only column 2 is filled: the landing pair matches none of fill, stays on 2 and 7,
            ' and blocks the entry.
            f.Put(row * 5 + 2, fill(row Mod 2))
        Next
        f.Drop()
        Assert.Same(f.pctOver.Image, f.pctMessage.Image)
        Assert.Equal(Math.Max(firstScore, f.Score()), f.HiScore())
    End Sub

    ' The board is emptied before each drop, so every pair comes in until the deck runs out.
    <Fact>
    Public Sub DeckRunsOutAfterTheTwentyFirstPairWithClearAndTheHighScoreKeepsTheScore()
        Dim f = Game()
        Dim pairs As New List(Of Integer())
        ' The cap of 30 only stops a loop that would otherwise never see the message.
        Do Until f.pctMessage.Visible OrElse pairs.Count > 30
            pairs.Add(f.Pair())
            For i As Integer = 0 To 29
                f.Put(i, -1)
            Next
            f.Drop()
        Loop

        Assert.Equal(21, pairs.Count)
        Assert.Equal({10, 10}, pairs.Last())
        Assert.Same(f.pctClear.Image, f.pctMessage.Image)
        ' The last pair's two equal cards clear where they land at 2 points each, so the score is
        ' at least 4.
        Assert.True(f.Score() >= 4)
        ' With no dat file the high score starts at 0, so the final score becomes it.
        Assert.Equal(f.Score(), f.HiScore())
    End Sub

    <Fact>
    Public Sub ArrowImagesActAsTheirKeysAndSpringBackAfterTwoTicks()
        Dim f = Game()
        f.DropEqualPairsAside()
        ' the arrows its keys pressed spring back
        f.Tick(2, f.Timer2)
        Dim pair = f.Pair()
        Dim push = Sub(arrow As PictureBox)
                       Dim full = arrow.Bounds
                       f.MouseDownOn(arrow)
                       ' A mouse down shrinks the arrow to two thirds on each side, rounded by
                       ' CInt, so 30 × 45 would become 20 × 30.
                       Assert.Equal(New Drawing.Size(CInt(full.Width * 2 / 3), CInt(full.Height * 2 / 3)), arrow.Size)
                       f.Tick(1, f.Timer2)
                       Assert.NotEqual(full, arrow.Bounds)
                       ' After one Timer2 tick the arrow is still changed; the second tick brings
                       ' back its full bounds.
                       f.Tick(1, f.Timer2)
                       Assert.Equal(full, arrow.Bounds)
                   End Sub

        ' Through the arrows, Left, Right, Up and Down take the pair from 2 to 1 and back to 2,
        ' swap its cards, then move it one row down to 7.
        push(f.pctArrowLt)
        Assert.Equal(1, f.PairCell())
        push(f.pctArrowRt)
        Assert.Equal(2, f.PairCell())
        push(f.pctArrowUp)
        Assert.Equal({pair(1), pair(0)}, f.Pair())
        push(f.pctArrowDn)
        Assert.Equal(7, f.PairCell())
    End Sub

    <Fact>
    Public Sub MenuAboutShowsABoxAndTheGameGoesOn()
        Dim f = Game()
        ' MessageBox shows modally, so the answer timer must start before the click; it presses OK
        ' from within that loop.
        f.Answer("OK")
        f.MenuItem3.PerformClick()
        Assert.Equal(1, f.BoxesAnswered)
        Assert.True(f.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub MenuNextAnsweredYesDealsANewGame()
        Dim f = Game(False)
        ' A card at 27 shows whether the new deal empties the board.
        f.Put(27, 4)
        f.Answer("Yes")
        f.MenuItem4.PerformClick()

        Assert.Equal(1, f.BoxesAnswered)
        Assert.Equal(Empty(), f.Board())
        Assert.False(f.pctMessage.Visible)
        ' Right now moves the pair from 2 to 3, so play has begun without Enter.
        f.Press(Keys.Right)
        Assert.Equal(3, f.PairCell())
    End Sub

    <Fact>
    Public Sub MenuSideMovesTheLayoutToTheOtherSideInsideTheWindow()
        Dim f = Game(False)
        Assert.False(ArrowsOnLeft(f))
        ' The side toggles from the default Right to Left, and the arrow images move left of the
        ' board.
        f.MenuItem5.PerformClick()
        Assert.True(ArrowsOnLeft(f))

        For Each c As Control In f.Controls
            If c.Visible Then Assert.True(f.ClientRectangle.Contains(c.Bounds), c.Name)
        Next
    End Sub

    <Fact>
    Public Sub MenuQuitAnsweredYesSavesHighScoreAndSideForTheNextStart()
        StoreDat(77, UserStyle.Right)
        Dim f = Game(False)
        ' The side is switched to Left so that the saved side differs from the stored Right.
        f.MenuItem5.PerformClick()
        f.Answer("Yes")
        ' started from another folder, as the README's start command does
        Dim folder = Environment.CurrentDirectory
        ' Saving must not depend on the working directory, because ClsDatFile builds its path from
        ' Form1.GetAppPath().
        Environment.CurrentDirectory = Path.GetTempPath()
        Try
            f.MenuItem2.PerformClick()
        Finally
            Environment.CurrentDirectory = folder
        End Try
        Assert.True(f.IsDisposed)

        Dim again = Game(False)
        ' The game scored 0, so the stored 77 stays the high score.
        Assert.Equal(77, again.HiScore())
        Assert.True(ArrowsOnLeft(again))
    End Sub

    <Fact>
    Public Sub MenuQuitThatCannotSaveSaysSoAndStillCloses()
        ' A directory at the dat path makes File.WriteAllLines throw, so SaveData returns False.
        Directory.CreateDirectory(GameForm.DatPath)
        Dim f = Game(False)
        ' Yes confirms quitting, and OK closes the box that reports the failed save.
        f.Answer("Yes", "OK")
        f.MenuItem2.PerformClick()
        Assert.Equal(2, f.BoxesAnswered)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub DisplaySizeTakesTheScreensOrientationAndTheLargestZoomThatFits()
        Dim size As New ClsDisplaySize
        size.Check(1024, 768)
        Assert.Equal(ClsDisplaySize.Style.Horizontal, size.Type)
        Assert.Equal({3, 960, 720}, {size.Zoom, size.Width, size.Height})

        ' Portrait swaps the base to 240 × 320: 768 \ 240 = 3 and 1024 \ 320 = 3, so the form is
        ' 720 × 960.
        size.Check(768, 1024)
        Assert.Equal(ClsDisplaySize.Style.Vertical, size.Type)
        Assert.Equal({3, 720, 960}, {size.Zoom, size.Width, size.Height})
    End Sub
End Class
