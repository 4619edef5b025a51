Imports System.IO
Imports System.Reflection

' The real Form1, shown without a message loop: a test drives it by keys, clicks, menu items and
' Timer1's ticks (one tick is 100 ms of game time), and answers its message boxes.
Friend Class GameForm
    Inherits Form1

    Public Shared ReadOnly DatPath As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "Colums.dat")
    Private Shared ReadOnly TimerTick As MethodInfo = GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance)
    Private Shared ReadOnly ControlMouseDown As MethodInfo = GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
    Private answerer As Timer

    ' Shows the form (Form1_Load runs), stops its timers so that only Tick moves the game, and
    ' runs the opening tick.
    Public Sub New()
        Show()
        Timer1.Enabled = False
        Timer2.Enabled = False
        Tick(5)
    End Sub

    ' Ticks Timer1, or the timer given (Timer2 brings the pressed arrows back).
    Public Sub Tick(Optional ByVal count As Integer = 1, Optional ByVal timer As Timer = Nothing)
        For i As Integer = 1 To count
            TimerTick.Invoke(If(timer, Timer1), New Object() {EventArgs.Empty})
        Next
    End Sub

    Public Sub MouseDownOn(ByVal picture As PictureBox)
        ControlMouseDown.Invoke(picture, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
    End Sub

    Public Sub Press(ByVal key As Keys)
        OnKeyDown(New KeyEventArgs(key))
    End Sub

    Public Sub ClickCell(ByVal no As Integer)
        InvokeOnClick(Cell(no), EventArgs.Empty)
    End Sub

    ' Down until the pair is blocked, then the ticks until the next pair is in or the game ends.
    Public Sub Drop()
        For i As Integer = 1 To 6
            Press(Keys.Down)
        Next
        Tick(5)
        For i As Integer = 1 To 100
            If pctCursor1.Visible OrElse pctMessage.Visible Then Exit For
            Tick()
        Next
    End Sub

    ' A pair of two equal cards clears itself where it lands: such pairs go to column 0 of the
    ' empty board until a pair of two different cards falls.
    Public Sub DropEqualPairsAside()
        Do While Pair()(0) = Pair()(1)
            Press(Keys.Left) : Press(Keys.Left)
            Drop()
        Loop
    End Sub

    ' Answers the message boxes that come next, in order, by the text of their buttons.
    Public Sub Answer(ByVal ParamArray buttons() As String)
        Dim answered As Integer = 0
        answerer = New Timer With {.Interval = 20}
        AddHandler answerer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If TypeOf box Is Form1 OrElse answered >= buttons.Length Then Continue For
                    box.Controls.OfType(Of Button)().First(Function(b) b.Text = buttons(answered)).PerformClick()
                    answered += 1
                    BoxesAnswered += 1
                Next
            End Sub
        answerer.Start()
    End Sub

    Public BoxesAnswered As Integer

    Public Function Cell(ByVal no As Integer) As PictureBox
        Return Controls("pctBa" & (no + 1).ToString("00"))
    End Function

    Public Sub Put(ByVal no As Integer, ByVal cardNo As Integer)
        Cell(no).Tag = cardNo
    End Sub

    Public Function Board() As Integer()
        Return Enumerable.Range(0, 30).Select(Function(i) CInt(Cell(i).Tag)).ToArray()
    End Function

    ' The cell under the pair's top card; the bottom card is 5 cells further.
    Public Function PairCell() As Integer
        Dim no As Integer = Enumerable.Range(0, 30).First(Function(i) Cell(i).Location = pctCursor1.Location)
        Assert.Equal(Cell(no + 5).Location, pctCursor2.Location)
        Return no
    End Function

    Public Function Pair() As Integer()
        Dim pictures() As PictureBox = {pctSel01, pctSel02, pctSel03, pctSel04, pctSel05, pctSel06, pctSel07, pctSel08, pctSel09, pctSel10, pctCard10}
        Return {IndexShown(pictures, pctCursor1), IndexShown(pictures, pctCursor2)}
    End Function

    Public Function NextPair() As Integer()
        Dim pictures() As PictureBox = {pctCard01, pctCard02, pctCard03, pctCard04, pctCard05, pctCard06, pctCard07, pctCard08, pctCard09, pctCard12, pctCard11}
        Return {IndexShown(pictures, pctNext1), IndexShown(pictures, pctNext2)}
    End Function

    Public Function Score() As Integer
        Return Number(pctScore1, pctScore2, pctScore3, pctScore4, pctScore5)
    End Function

    Public Function HiScore() As Integer
        Return Number(pctHiSc1, pctHiSc2, pctHiSc3, pctHiSc4, pctHiSc5)
    End Function

    ' The visible added-points boxes, read as text: "+" and digits.
    Public Function AddedPoints() As String
        Dim boxes() As PictureBox = {pctNumAdd1, pctNumAdd2, pctNumAdd3, pctNumAdd4, pctNumAdd5}
        Dim pictures() As PictureBox = NumberPictures()
        Return String.Concat(boxes.Where(Function(d) d.Visible).Select(Function(d) "0123456789+"(IndexShown(pictures, d))))
    End Function

    Private Function NumberPictures() As PictureBox()
        Return {pctNum0, pctNum1, pctNum2, pctNum3, pctNum4, pctNum5, pctNum6, pctNum7, pctNum8, pctNum9, pctNumA}
    End Function

    Private Function Number(ByVal ParamArray digits() As PictureBox) As Integer
        Dim pictures() As PictureBox = NumberPictures()
        Return digits.Aggregate(0, Function(n, d) n * 10 + IndexShown(pictures, d))
    End Function

    Private Shared Function IndexShown(ByVal pictures() As PictureBox, ByVal picture As PictureBox) As Integer
        Return Array.FindIndex(pictures, Function(p) p.Image Is picture.Image)
    End Function

    ' Card numbers 0 to 10 that are none of those given.
    Public Shared Function Others(ByVal ParamArray taken() As Integer) As Integer()
        Return Enumerable.Range(0, 11).Except(taken).ToArray()
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If answerer IsNot Nothing Then answerer.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
