<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents pctBa01 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa02 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa03 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa04 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa05 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa06 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa07 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa08 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa09 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa10 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa11 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa12 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa13 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa14 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa15 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa16 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa17 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa18 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa19 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa20 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa21 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNext1 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNext2 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard01 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard02 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard03 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard04 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard05 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard06 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard07 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard08 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard09 As System.Windows.Forms.PictureBox
    Friend WithEvents pctSel10 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard12 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents pctCursor1 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCursor2 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents pctSel09 As System.Windows.Forms.PictureBox
    Friend WithEvents pctSel08 As System.Windows.Forms.PictureBox
    Friend WithEvents pctSel07 As System.Windows.Forms.PictureBox
    Friend WithEvents pctSel06 As System.Windows.Forms.PictureBox
    Friend WithEvents pctSel05 As System.Windows.Forms.PictureBox
    Friend WithEvents pctSel04 As System.Windows.Forms.PictureBox
    Friend WithEvents pctSel03 As System.Windows.Forms.PictureBox
    Friend WithEvents pctSel02 As System.Windows.Forms.PictureBox
    Friend WithEvents pctSel01 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents pctBa22 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa23 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa24 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa25 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa26 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa27 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa28 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa29 As System.Windows.Forms.PictureBox
    Friend WithEvents pctBa30 As System.Windows.Forms.PictureBox
    Friend WithEvents pctScore As System.Windows.Forms.PictureBox
    Friend WithEvents pctStart As System.Windows.Forms.PictureBox
    Friend WithEvents pctArrowUp As System.Windows.Forms.PictureBox
    Friend WithEvents pctArrowDn As System.Windows.Forms.PictureBox
    Friend WithEvents pctArrowLt As System.Windows.Forms.PictureBox
    Friend WithEvents pctArrowRt As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard11 As System.Windows.Forms.PictureBox
    Friend WithEvents pctCard10 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents pctNum0 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNum1 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNum2 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNum3 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNum4 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNum5 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNum6 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNum7 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNum8 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNum9 As System.Windows.Forms.PictureBox
    Friend WithEvents pctScore5 As System.Windows.Forms.PictureBox
    Friend WithEvents pctScore4 As System.Windows.Forms.PictureBox
    Friend WithEvents pctScore3 As System.Windows.Forms.PictureBox
    Friend WithEvents pctScore2 As System.Windows.Forms.PictureBox
    Friend WithEvents pctScore1 As System.Windows.Forms.PictureBox
    Friend WithEvents pctHiSc1 As System.Windows.Forms.PictureBox
    Friend WithEvents pctHiSc2 As System.Windows.Forms.PictureBox
    Friend WithEvents pctHiSc3 As System.Windows.Forms.PictureBox
    Friend WithEvents pctHiSc4 As System.Windows.Forms.PictureBox
    Friend WithEvents pctHiSc5 As System.Windows.Forms.PictureBox
    Friend WithEvents pctHiScore As System.Windows.Forms.PictureBox
    Friend WithEvents pctNumAdd1 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNumAdd2 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNumAdd3 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNumAdd4 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNumAdd5 As System.Windows.Forms.PictureBox
    Friend WithEvents pctMessage As System.Windows.Forms.PictureBox
    Friend WithEvents pctNumA As System.Windows.Forms.PictureBox
    Friend WithEvents pctClear As System.Windows.Forms.PictureBox
    Friend WithEvents pctOver As System.Windows.Forms.PictureBox
    Friend WithEvents pctCursor3 As System.Windows.Forms.PictureBox
    Friend WithEvents pctNext3 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.pctBa01 = New System.Windows.Forms.PictureBox
        Me.pctBa02 = New System.Windows.Forms.PictureBox
        Me.pctBa03 = New System.Windows.Forms.PictureBox
        Me.pctBa04 = New System.Windows.Forms.PictureBox
        Me.pctBa05 = New System.Windows.Forms.PictureBox
        Me.pctBa06 = New System.Windows.Forms.PictureBox
        Me.pctBa07 = New System.Windows.Forms.PictureBox
        Me.pctBa08 = New System.Windows.Forms.PictureBox
        Me.pctBa09 = New System.Windows.Forms.PictureBox
        Me.pctBa10 = New System.Windows.Forms.PictureBox
        Me.pctBa11 = New System.Windows.Forms.PictureBox
        Me.pctBa12 = New System.Windows.Forms.PictureBox
        Me.pctBa13 = New System.Windows.Forms.PictureBox
        Me.pctBa14 = New System.Windows.Forms.PictureBox
        Me.pctBa15 = New System.Windows.Forms.PictureBox
        Me.pctBa16 = New System.Windows.Forms.PictureBox
        Me.pctBa17 = New System.Windows.Forms.PictureBox
        Me.pctBa18 = New System.Windows.Forms.PictureBox
        Me.pctBa19 = New System.Windows.Forms.PictureBox
        Me.pctBa20 = New System.Windows.Forms.PictureBox
        Me.pctBa21 = New System.Windows.Forms.PictureBox
        Me.pctNext1 = New System.Windows.Forms.PictureBox
        Me.pctNext2 = New System.Windows.Forms.PictureBox
        Me.pctCard01 = New System.Windows.Forms.PictureBox
        Me.pctCard02 = New System.Windows.Forms.PictureBox
        Me.pctCard03 = New System.Windows.Forms.PictureBox
        Me.pctCard04 = New System.Windows.Forms.PictureBox
        Me.pctCard05 = New System.Windows.Forms.PictureBox
        Me.pctCard06 = New System.Windows.Forms.PictureBox
        Me.pctCard07 = New System.Windows.Forms.PictureBox
        Me.pctCard08 = New System.Windows.Forms.PictureBox
        Me.pctCard09 = New System.Windows.Forms.PictureBox
        Me.pctSel10 = New System.Windows.Forms.PictureBox
        Me.pctCard12 = New System.Windows.Forms.PictureBox
        Me.pctCursor1 = New System.Windows.Forms.PictureBox
        Me.pctCursor2 = New System.Windows.Forms.PictureBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.pctSel09 = New System.Windows.Forms.PictureBox
        Me.pctSel08 = New System.Windows.Forms.PictureBox
        Me.pctSel07 = New System.Windows.Forms.PictureBox
        Me.pctSel06 = New System.Windows.Forms.PictureBox
        Me.pctSel05 = New System.Windows.Forms.PictureBox
        Me.pctSel04 = New System.Windows.Forms.PictureBox
        Me.pctSel03 = New System.Windows.Forms.PictureBox
        Me.pctSel02 = New System.Windows.Forms.PictureBox
        Me.pctSel01 = New System.Windows.Forms.PictureBox
        Me.pctBa22 = New System.Windows.Forms.PictureBox
        Me.pctBa23 = New System.Windows.Forms.PictureBox
        Me.pctBa24 = New System.Windows.Forms.PictureBox
        Me.pctBa25 = New System.Windows.Forms.PictureBox
        Me.pctBa26 = New System.Windows.Forms.PictureBox
        Me.pctBa27 = New System.Windows.Forms.PictureBox
        Me.pctBa28 = New System.Windows.Forms.PictureBox
        Me.pctBa29 = New System.Windows.Forms.PictureBox
        Me.pctBa30 = New System.Windows.Forms.PictureBox
        Me.pctScore = New System.Windows.Forms.PictureBox
        Me.pctStart = New System.Windows.Forms.PictureBox
        Me.pctArrowUp = New System.Windows.Forms.PictureBox
        Me.pctArrowDn = New System.Windows.Forms.PictureBox
        Me.pctArrowLt = New System.Windows.Forms.PictureBox
        Me.pctArrowRt = New System.Windows.Forms.PictureBox
        Me.pctCard11 = New System.Windows.Forms.PictureBox
        Me.pctCard10 = New System.Windows.Forms.PictureBox
        Me.Timer2 = New System.Windows.Forms.Timer
        Me.pctNum0 = New System.Windows.Forms.PictureBox
        Me.pctNum1 = New System.Windows.Forms.PictureBox
        Me.pctNum2 = New System.Windows.Forms.PictureBox
        Me.pctNum3 = New System.Windows.Forms.PictureBox
        Me.pctNum4 = New System.Windows.Forms.PictureBox
        Me.pctNum5 = New System.Windows.Forms.PictureBox
        Me.pctNum6 = New System.Windows.Forms.PictureBox
        Me.pctNum7 = New System.Windows.Forms.PictureBox
        Me.pctNum8 = New System.Windows.Forms.PictureBox
        Me.pctNum9 = New System.Windows.Forms.PictureBox
        Me.pctScore5 = New System.Windows.Forms.PictureBox
        Me.pctScore4 = New System.Windows.Forms.PictureBox
        Me.pctScore3 = New System.Windows.Forms.PictureBox
        Me.pctScore2 = New System.Windows.Forms.PictureBox
        Me.pctScore1 = New System.Windows.Forms.PictureBox
        Me.pctHiSc1 = New System.Windows.Forms.PictureBox
        Me.pctHiSc2 = New System.Windows.Forms.PictureBox
        Me.pctHiSc3 = New System.Windows.Forms.PictureBox
        Me.pctHiSc4 = New System.Windows.Forms.PictureBox
        Me.pctHiSc5 = New System.Windows.Forms.PictureBox
        Me.pctHiScore = New System.Windows.Forms.PictureBox
        Me.pctNumAdd1 = New System.Windows.Forms.PictureBox
        Me.pctNumAdd2 = New System.Windows.Forms.PictureBox
        Me.pctNumAdd3 = New System.Windows.Forms.PictureBox
        Me.pctNumAdd4 = New System.Windows.Forms.PictureBox
        Me.pctNumAdd5 = New System.Windows.Forms.PictureBox
        Me.pctMessage = New System.Windows.Forms.PictureBox
        Me.pctNumA = New System.Windows.Forms.PictureBox
        Me.pctClear = New System.Windows.Forms.PictureBox
        Me.pctOver = New System.Windows.Forms.PictureBox
        Me.pctCursor3 = New System.Windows.Forms.PictureBox
        Me.pctNext3 = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.MenuItems.Add(Me.MenuItem3)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem5)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem6)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem4)
        Me.MenuItem1.MenuItems.Add(Me.MenuItem2)
        Me.MenuItem1.Text = "ゲーム(&G)"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "アバウト(&A)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "左右(&P)"
        '
        'MenuItem6
        '
        Me.MenuItem6.Enabled = False
        Me.MenuItem6.Text = "音(&S)"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "次(&N)"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "終了(&X)"
        '
        'pctBa01
        '
        Me.pctBa01.Image = CType(resources.GetObject("pctBa01.Image"), System.Drawing.Image)
        Me.pctBa01.Location = New System.Drawing.Point(0, 0)
        Me.pctBa01.Name = "pctBa01"
        Me.pctBa01.Size = New System.Drawing.Size(32, 32)
        Me.pctBa01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa01.Visible = False
        '
        'pctBa02
        '
        Me.pctBa02.Image = CType(resources.GetObject("pctBa02.Image"), System.Drawing.Image)
        Me.pctBa02.Location = New System.Drawing.Point(31, 0)
        Me.pctBa02.Name = "pctBa02"
        Me.pctBa02.Size = New System.Drawing.Size(32, 32)
        Me.pctBa02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa02.Visible = False
        '
        'pctBa03
        '
        Me.pctBa03.Image = CType(resources.GetObject("pctBa03.Image"), System.Drawing.Image)
        Me.pctBa03.Location = New System.Drawing.Point(63, 0)
        Me.pctBa03.Name = "pctBa03"
        Me.pctBa03.Size = New System.Drawing.Size(32, 32)
        Me.pctBa03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa03.Visible = False
        '
        'pctBa04
        '
        Me.pctBa04.Image = CType(resources.GetObject("pctBa04.Image"), System.Drawing.Image)
        Me.pctBa04.Location = New System.Drawing.Point(95, 0)
        Me.pctBa04.Name = "pctBa04"
        Me.pctBa04.Size = New System.Drawing.Size(32, 32)
        Me.pctBa04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa04.Visible = False
        '
        'pctBa05
        '
        Me.pctBa05.Image = CType(resources.GetObject("pctBa05.Image"), System.Drawing.Image)
        Me.pctBa05.Location = New System.Drawing.Point(127, 0)
        Me.pctBa05.Name = "pctBa05"
        Me.pctBa05.Size = New System.Drawing.Size(32, 32)
        Me.pctBa05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa05.Visible = False
        '
        'pctBa06
        '
        Me.pctBa06.Image = CType(resources.GetObject("pctBa06.Image"), System.Drawing.Image)
        Me.pctBa06.Location = New System.Drawing.Point(157, 0)
        Me.pctBa06.Name = "pctBa06"
        Me.pctBa06.Size = New System.Drawing.Size(32, 32)
        Me.pctBa06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa06.Visible = False
        '
        'pctBa07
        '
        Me.pctBa07.Image = CType(resources.GetObject("pctBa07.Image"), System.Drawing.Image)
        Me.pctBa07.Location = New System.Drawing.Point(0, 31)
        Me.pctBa07.Name = "pctBa07"
        Me.pctBa07.Size = New System.Drawing.Size(32, 32)
        Me.pctBa07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa07.Visible = False
        '
        'pctBa08
        '
        Me.pctBa08.Image = CType(resources.GetObject("pctBa08.Image"), System.Drawing.Image)
        Me.pctBa08.Location = New System.Drawing.Point(33, 31)
        Me.pctBa08.Name = "pctBa08"
        Me.pctBa08.Size = New System.Drawing.Size(32, 32)
        Me.pctBa08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa08.Visible = False
        '
        'pctBa09
        '
        Me.pctBa09.Image = CType(resources.GetObject("pctBa09.Image"), System.Drawing.Image)
        Me.pctBa09.Location = New System.Drawing.Point(65, 31)
        Me.pctBa09.Name = "pctBa09"
        Me.pctBa09.Size = New System.Drawing.Size(32, 32)
        Me.pctBa09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa09.Visible = False
        '
        'pctBa10
        '
        Me.pctBa10.Image = CType(resources.GetObject("pctBa10.Image"), System.Drawing.Image)
        Me.pctBa10.Location = New System.Drawing.Point(95, 31)
        Me.pctBa10.Name = "pctBa10"
        Me.pctBa10.Size = New System.Drawing.Size(32, 32)
        Me.pctBa10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa10.Visible = False
        '
        'pctBa11
        '
        Me.pctBa11.Image = CType(resources.GetObject("pctBa11.Image"), System.Drawing.Image)
        Me.pctBa11.Location = New System.Drawing.Point(125, 31)
        Me.pctBa11.Name = "pctBa11"
        Me.pctBa11.Size = New System.Drawing.Size(32, 32)
        Me.pctBa11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa11.Visible = False
        '
        'pctBa12
        '
        Me.pctBa12.Image = CType(resources.GetObject("pctBa12.Image"), System.Drawing.Image)
        Me.pctBa12.Location = New System.Drawing.Point(157, 31)
        Me.pctBa12.Name = "pctBa12"
        Me.pctBa12.Size = New System.Drawing.Size(32, 32)
        Me.pctBa12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa12.Visible = False
        '
        'pctBa13
        '
        Me.pctBa13.Image = CType(resources.GetObject("pctBa13.Image"), System.Drawing.Image)
        Me.pctBa13.Location = New System.Drawing.Point(0, 63)
        Me.pctBa13.Name = "pctBa13"
        Me.pctBa13.Size = New System.Drawing.Size(32, 32)
        Me.pctBa13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa13.Visible = False
        '
        'pctBa14
        '
        Me.pctBa14.Image = CType(resources.GetObject("pctBa14.Image"), System.Drawing.Image)
        Me.pctBa14.Location = New System.Drawing.Point(32, 63)
        Me.pctBa14.Name = "pctBa14"
        Me.pctBa14.Size = New System.Drawing.Size(32, 32)
        Me.pctBa14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa14.Visible = False
        '
        'pctBa15
        '
        Me.pctBa15.Image = CType(resources.GetObject("pctBa15.Image"), System.Drawing.Image)
        Me.pctBa15.Location = New System.Drawing.Point(64, 65)
        Me.pctBa15.Name = "pctBa15"
        Me.pctBa15.Size = New System.Drawing.Size(32, 32)
        Me.pctBa15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa15.Visible = False
        '
        'pctBa16
        '
        Me.pctBa16.Image = CType(resources.GetObject("pctBa16.Image"), System.Drawing.Image)
        Me.pctBa16.Location = New System.Drawing.Point(95, 65)
        Me.pctBa16.Name = "pctBa16"
        Me.pctBa16.Size = New System.Drawing.Size(32, 32)
        Me.pctBa16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa16.Visible = False
        '
        'pctBa17
        '
        Me.pctBa17.Image = CType(resources.GetObject("pctBa17.Image"), System.Drawing.Image)
        Me.pctBa17.Location = New System.Drawing.Point(127, 64)
        Me.pctBa17.Name = "pctBa17"
        Me.pctBa17.Size = New System.Drawing.Size(32, 32)
        Me.pctBa17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa17.Visible = False
        '
        'pctBa18
        '
        Me.pctBa18.Image = CType(resources.GetObject("pctBa18.Image"), System.Drawing.Image)
        Me.pctBa18.Location = New System.Drawing.Point(159, 63)
        Me.pctBa18.Name = "pctBa18"
        Me.pctBa18.Size = New System.Drawing.Size(32, 32)
        Me.pctBa18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa18.Visible = False
        '
        'pctBa19
        '
        Me.pctBa19.Image = CType(resources.GetObject("pctBa19.Image"), System.Drawing.Image)
        Me.pctBa19.Location = New System.Drawing.Point(0, 96)
        Me.pctBa19.Name = "pctBa19"
        Me.pctBa19.Size = New System.Drawing.Size(32, 32)
        Me.pctBa19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa19.Visible = False
        '
        'pctBa20
        '
        Me.pctBa20.Image = CType(resources.GetObject("pctBa20.Image"), System.Drawing.Image)
        Me.pctBa20.Location = New System.Drawing.Point(32, 95)
        Me.pctBa20.Name = "pctBa20"
        Me.pctBa20.Size = New System.Drawing.Size(32, 32)
        Me.pctBa20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa20.Visible = False
        '
        'pctBa21
        '
        Me.pctBa21.Image = CType(resources.GetObject("pctBa21.Image"), System.Drawing.Image)
        Me.pctBa21.Location = New System.Drawing.Point(64, 96)
        Me.pctBa21.Name = "pctBa21"
        Me.pctBa21.Size = New System.Drawing.Size(32, 32)
        Me.pctBa21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa21.Visible = False
        '
        'pctNext1
        '
        Me.pctNext1.Image = CType(resources.GetObject("pctNext1.Image"), System.Drawing.Image)
        Me.pctNext1.Location = New System.Drawing.Point(241, 7)
        Me.pctNext1.Name = "pctNext1"
        Me.pctNext1.Size = New System.Drawing.Size(32, 32)
        Me.pctNext1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctNext2
        '
        Me.pctNext2.Image = CType(resources.GetObject("pctNext2.Image"), System.Drawing.Image)
        Me.pctNext2.Location = New System.Drawing.Point(241, 31)
        Me.pctNext2.Name = "pctNext2"
        Me.pctNext2.Size = New System.Drawing.Size(32, 32)
        Me.pctNext2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctCard01
        '
        Me.pctCard01.Image = CType(resources.GetObject("pctCard01.Image"), System.Drawing.Image)
        Me.pctCard01.Location = New System.Drawing.Point(24, 233)
        Me.pctCard01.Name = "pctCard01"
        Me.pctCard01.Size = New System.Drawing.Size(32, 32)
        Me.pctCard01.Visible = False
        '
        'pctCard02
        '
        Me.pctCard02.Image = CType(resources.GetObject("pctCard02.Image"), System.Drawing.Image)
        Me.pctCard02.Location = New System.Drawing.Point(40, 233)
        Me.pctCard02.Name = "pctCard02"
        Me.pctCard02.Size = New System.Drawing.Size(32, 32)
        Me.pctCard02.Visible = False
        '
        'pctCard03
        '
        Me.pctCard03.Image = CType(resources.GetObject("pctCard03.Image"), System.Drawing.Image)
        Me.pctCard03.Location = New System.Drawing.Point(56, 233)
        Me.pctCard03.Name = "pctCard03"
        Me.pctCard03.Size = New System.Drawing.Size(32, 32)
        Me.pctCard03.Visible = False
        '
        'pctCard04
        '
        Me.pctCard04.Image = CType(resources.GetObject("pctCard04.Image"), System.Drawing.Image)
        Me.pctCard04.Location = New System.Drawing.Point(72, 233)
        Me.pctCard04.Name = "pctCard04"
        Me.pctCard04.Size = New System.Drawing.Size(32, 32)
        Me.pctCard04.Visible = False
        '
        'pctCard05
        '
        Me.pctCard05.Image = CType(resources.GetObject("pctCard05.Image"), System.Drawing.Image)
        Me.pctCard05.Location = New System.Drawing.Point(88, 233)
        Me.pctCard05.Name = "pctCard05"
        Me.pctCard05.Size = New System.Drawing.Size(32, 32)
        Me.pctCard05.Visible = False
        '
        'pctCard06
        '
        Me.pctCard06.Image = CType(resources.GetObject("pctCard06.Image"), System.Drawing.Image)
        Me.pctCard06.Location = New System.Drawing.Point(104, 233)
        Me.pctCard06.Name = "pctCard06"
        Me.pctCard06.Size = New System.Drawing.Size(32, 32)
        Me.pctCard06.Visible = False
        '
        'pctCard07
        '
        Me.pctCard07.Image = CType(resources.GetObject("pctCard07.Image"), System.Drawing.Image)
        Me.pctCard07.Location = New System.Drawing.Point(120, 233)
        Me.pctCard07.Name = "pctCard07"
        Me.pctCard07.Size = New System.Drawing.Size(32, 32)
        Me.pctCard07.Visible = False
        '
        'pctCard08
        '
        Me.pctCard08.Image = CType(resources.GetObject("pctCard08.Image"), System.Drawing.Image)
        Me.pctCard08.Location = New System.Drawing.Point(136, 233)
        Me.pctCard08.Name = "pctCard08"
        Me.pctCard08.Size = New System.Drawing.Size(32, 32)
        Me.pctCard08.Visible = False
        '
        'pctCard09
        '
        Me.pctCard09.Image = CType(resources.GetObject("pctCard09.Image"), System.Drawing.Image)
        Me.pctCard09.Location = New System.Drawing.Point(152, 233)
        Me.pctCard09.Name = "pctCard09"
        Me.pctCard09.Size = New System.Drawing.Size(32, 32)
        Me.pctCard09.Visible = False
        '
        'pctSel10
        '
        Me.pctSel10.Image = CType(resources.GetObject("pctSel10.Image"), System.Drawing.Image)
        Me.pctSel10.Location = New System.Drawing.Point(184, 208)
        Me.pctSel10.Name = "pctSel10"
        Me.pctSel10.Size = New System.Drawing.Size(32, 32)
        Me.pctSel10.Visible = False
        '
        'pctCard12
        '
        Me.pctCard12.Image = CType(resources.GetObject("pctCard12.Image"), System.Drawing.Image)
        Me.pctCard12.Location = New System.Drawing.Point(184, 233)
        Me.pctCard12.Name = "pctCard12"
        Me.pctCard12.Size = New System.Drawing.Size(32, 32)
        Me.pctCard12.Visible = False
        '
        'pctCursor1
        '
        Me.pctCursor1.BackColor = System.Drawing.Color.Fuchsia
        Me.pctCursor1.Location = New System.Drawing.Point(199, 3)
        Me.pctCursor1.Name = "pctCursor1"
        Me.pctCursor1.Size = New System.Drawing.Size(36, 36)
        Me.pctCursor1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctCursor1.Visible = False
        '
        'pctCursor2
        '
        Me.pctCursor2.BackColor = System.Drawing.Color.Fuchsia
        Me.pctCursor2.Location = New System.Drawing.Point(199, 29)
        Me.pctCursor2.Name = "pctCursor2"
        Me.pctCursor2.Size = New System.Drawing.Size(36, 36)
        Me.pctCursor2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctCursor2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(253, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(62, 182)
        Me.TextBox1.TabIndex = 43
        Me.TextBox1.Text = "TextBox1"
        Me.TextBox1.Visible = False
        '
        'pctSel09
        '
        Me.pctSel09.Image = CType(resources.GetObject("pctSel09.Image"), System.Drawing.Image)
        Me.pctSel09.Location = New System.Drawing.Point(152, 208)
        Me.pctSel09.Name = "pctSel09"
        Me.pctSel09.Size = New System.Drawing.Size(32, 32)
        Me.pctSel09.Visible = False
        '
        'pctSel08
        '
        Me.pctSel08.Image = CType(resources.GetObject("pctSel08.Image"), System.Drawing.Image)
        Me.pctSel08.Location = New System.Drawing.Point(136, 208)
        Me.pctSel08.Name = "pctSel08"
        Me.pctSel08.Size = New System.Drawing.Size(32, 32)
        Me.pctSel08.Visible = False
        '
        'pctSel07
        '
        Me.pctSel07.Image = CType(resources.GetObject("pctSel07.Image"), System.Drawing.Image)
        Me.pctSel07.Location = New System.Drawing.Point(120, 208)
        Me.pctSel07.Name = "pctSel07"
        Me.pctSel07.Size = New System.Drawing.Size(32, 32)
        Me.pctSel07.Visible = False
        '
        'pctSel06
        '
        Me.pctSel06.Image = CType(resources.GetObject("pctSel06.Image"), System.Drawing.Image)
        Me.pctSel06.Location = New System.Drawing.Point(104, 208)
        Me.pctSel06.Name = "pctSel06"
        Me.pctSel06.Size = New System.Drawing.Size(32, 32)
        Me.pctSel06.Visible = False
        '
        'pctSel05
        '
        Me.pctSel05.Image = CType(resources.GetObject("pctSel05.Image"), System.Drawing.Image)
        Me.pctSel05.Location = New System.Drawing.Point(88, 208)
        Me.pctSel05.Name = "pctSel05"
        Me.pctSel05.Size = New System.Drawing.Size(32, 32)
        Me.pctSel05.Visible = False
        '
        'pctSel04
        '
        Me.pctSel04.Image = CType(resources.GetObject("pctSel04.Image"), System.Drawing.Image)
        Me.pctSel04.Location = New System.Drawing.Point(72, 208)
        Me.pctSel04.Name = "pctSel04"
        Me.pctSel04.Size = New System.Drawing.Size(32, 32)
        Me.pctSel04.Visible = False
        '
        'pctSel03
        '
        Me.pctSel03.Image = CType(resources.GetObject("pctSel03.Image"), System.Drawing.Image)
        Me.pctSel03.Location = New System.Drawing.Point(56, 208)
        Me.pctSel03.Name = "pctSel03"
        Me.pctSel03.Size = New System.Drawing.Size(32, 32)
        Me.pctSel03.Visible = False
        '
        'pctSel02
        '
        Me.pctSel02.Image = CType(resources.GetObject("pctSel02.Image"), System.Drawing.Image)
        Me.pctSel02.Location = New System.Drawing.Point(40, 208)
        Me.pctSel02.Name = "pctSel02"
        Me.pctSel02.Size = New System.Drawing.Size(32, 32)
        Me.pctSel02.Visible = False
        '
        'pctSel01
        '
        Me.pctSel01.Image = CType(resources.GetObject("pctSel01.Image"), System.Drawing.Image)
        Me.pctSel01.Location = New System.Drawing.Point(24, 208)
        Me.pctSel01.Name = "pctSel01"
        Me.pctSel01.Size = New System.Drawing.Size(32, 32)
        Me.pctSel01.Visible = False
        '
        'pctBa22
        '
        Me.pctBa22.Image = CType(resources.GetObject("pctBa22.Image"), System.Drawing.Image)
        Me.pctBa22.Location = New System.Drawing.Point(95, 96)
        Me.pctBa22.Name = "pctBa22"
        Me.pctBa22.Size = New System.Drawing.Size(32, 32)
        Me.pctBa22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa22.Visible = False
        '
        'pctBa23
        '
        Me.pctBa23.Image = CType(resources.GetObject("pctBa23.Image"), System.Drawing.Image)
        Me.pctBa23.Location = New System.Drawing.Point(127, 96)
        Me.pctBa23.Name = "pctBa23"
        Me.pctBa23.Size = New System.Drawing.Size(32, 32)
        Me.pctBa23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa23.Visible = False
        '
        'pctBa24
        '
        Me.pctBa24.Image = CType(resources.GetObject("pctBa24.Image"), System.Drawing.Image)
        Me.pctBa24.Location = New System.Drawing.Point(159, 96)
        Me.pctBa24.Name = "pctBa24"
        Me.pctBa24.Size = New System.Drawing.Size(32, 32)
        Me.pctBa24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa24.Visible = False
        '
        'pctBa25
        '
        Me.pctBa25.Image = CType(resources.GetObject("pctBa25.Image"), System.Drawing.Image)
        Me.pctBa25.Location = New System.Drawing.Point(0, 128)
        Me.pctBa25.Name = "pctBa25"
        Me.pctBa25.Size = New System.Drawing.Size(32, 32)
        Me.pctBa25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa25.Visible = False
        '
        'pctBa26
        '
        Me.pctBa26.Image = CType(resources.GetObject("pctBa26.Image"), System.Drawing.Image)
        Me.pctBa26.Location = New System.Drawing.Point(31, 126)
        Me.pctBa26.Name = "pctBa26"
        Me.pctBa26.Size = New System.Drawing.Size(32, 32)
        Me.pctBa26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa26.Visible = False
        '
        'pctBa27
        '
        Me.pctBa27.Image = CType(resources.GetObject("pctBa27.Image"), System.Drawing.Image)
        Me.pctBa27.Location = New System.Drawing.Point(64, 126)
        Me.pctBa27.Name = "pctBa27"
        Me.pctBa27.Size = New System.Drawing.Size(32, 32)
        Me.pctBa27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa27.Visible = False
        '
        'pctBa28
        '
        Me.pctBa28.Image = CType(resources.GetObject("pctBa28.Image"), System.Drawing.Image)
        Me.pctBa28.Location = New System.Drawing.Point(95, 128)
        Me.pctBa28.Name = "pctBa28"
        Me.pctBa28.Size = New System.Drawing.Size(32, 32)
        Me.pctBa28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa28.Visible = False
        '
        'pctBa29
        '
        Me.pctBa29.Image = CType(resources.GetObject("pctBa29.Image"), System.Drawing.Image)
        Me.pctBa29.Location = New System.Drawing.Point(128, 128)
        Me.pctBa29.Name = "pctBa29"
        Me.pctBa29.Size = New System.Drawing.Size(32, 32)
        Me.pctBa29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa29.Visible = False
        '
        'pctBa30
        '
        Me.pctBa30.Image = CType(resources.GetObject("pctBa30.Image"), System.Drawing.Image)
        Me.pctBa30.Location = New System.Drawing.Point(161, 126)
        Me.pctBa30.Name = "pctBa30"
        Me.pctBa30.Size = New System.Drawing.Size(32, 32)
        Me.pctBa30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctBa30.Visible = False
        '
        'pctScore
        '
        Me.pctScore.Image = CType(resources.GetObject("pctScore.Image"), System.Drawing.Image)
        Me.pctScore.Location = New System.Drawing.Point(24, 317)
        Me.pctScore.Name = "pctScore"
        Me.pctScore.Size = New System.Drawing.Size(64, 16)
        Me.pctScore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctStart
        '
        Me.pctStart.Image = CType(resources.GetObject("pctStart.Image"), System.Drawing.Image)
        Me.pctStart.Location = New System.Drawing.Point(123, 279)
        Me.pctStart.Name = "pctStart"
        Me.pctStart.Size = New System.Drawing.Size(96, 32)
        Me.pctStart.Visible = False
        '
        'pctArrowUp
        '
        Me.pctArrowUp.Image = CType(resources.GetObject("pctArrowUp.Image"), System.Drawing.Image)
        Me.pctArrowUp.Location = New System.Drawing.Point(197, 111)
        Me.pctArrowUp.Name = "pctArrowUp"
        Me.pctArrowUp.Size = New System.Drawing.Size(32, 32)
        Me.pctArrowUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctArrowDn
        '
        Me.pctArrowDn.Image = CType(resources.GetObject("pctArrowDn.Image"), System.Drawing.Image)
        Me.pctArrowDn.Location = New System.Drawing.Point(197, 170)
        Me.pctArrowDn.Name = "pctArrowDn"
        Me.pctArrowDn.Size = New System.Drawing.Size(32, 32)
        Me.pctArrowDn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctArrowLt
        '
        Me.pctArrowLt.Image = CType(resources.GetObject("pctArrowLt.Image"), System.Drawing.Image)
        Me.pctArrowLt.Location = New System.Drawing.Point(184, 138)
        Me.pctArrowLt.Name = "pctArrowLt"
        Me.pctArrowLt.Size = New System.Drawing.Size(32, 32)
        Me.pctArrowLt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctArrowRt
        '
        Me.pctArrowRt.Image = CType(resources.GetObject("pctArrowRt.Image"), System.Drawing.Image)
        Me.pctArrowRt.Location = New System.Drawing.Point(215, 138)
        Me.pctArrowRt.Name = "pctArrowRt"
        Me.pctArrowRt.Size = New System.Drawing.Size(32, 32)
        Me.pctArrowRt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctCard11
        '
        Me.pctCard11.Image = CType(resources.GetObject("pctCard11.Image"), System.Drawing.Image)
        Me.pctCard11.Location = New System.Drawing.Point(203, 233)
        Me.pctCard11.Name = "pctCard11"
        Me.pctCard11.Size = New System.Drawing.Size(32, 32)
        Me.pctCard11.Visible = False
        '
        'pctCard10
        '
        Me.pctCard10.Image = CType(resources.GetObject("pctCard10.Image"), System.Drawing.Image)
        Me.pctCard10.Location = New System.Drawing.Point(203, 208)
        Me.pctCard10.Name = "pctCard10"
        Me.pctCard10.Size = New System.Drawing.Size(32, 32)
        Me.pctCard10.Visible = False
        '
        'pctNum0
        '
        Me.pctNum0.Image = CType(resources.GetObject("pctNum0.Image"), System.Drawing.Image)
        Me.pctNum0.Location = New System.Drawing.Point(184, 268)
        Me.pctNum0.Name = "pctNum0"
        Me.pctNum0.Size = New System.Drawing.Size(8, 14)
        Me.pctNum0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum0.Visible = False
        '
        'pctNum1
        '
        Me.pctNum1.Image = CType(resources.GetObject("pctNum1.Image"), System.Drawing.Image)
        Me.pctNum1.Location = New System.Drawing.Point(192, 268)
        Me.pctNum1.Name = "pctNum1"
        Me.pctNum1.Size = New System.Drawing.Size(8, 14)
        Me.pctNum1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum1.Visible = False
        '
        'pctNum2
        '
        Me.pctNum2.Image = CType(resources.GetObject("pctNum2.Image"), System.Drawing.Image)
        Me.pctNum2.Location = New System.Drawing.Point(200, 268)
        Me.pctNum2.Name = "pctNum2"
        Me.pctNum2.Size = New System.Drawing.Size(8, 14)
        Me.pctNum2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum2.Visible = False
        '
        'pctNum3
        '
        Me.pctNum3.Image = CType(resources.GetObject("pctNum3.Image"), System.Drawing.Image)
        Me.pctNum3.Location = New System.Drawing.Point(208, 268)
        Me.pctNum3.Name = "pctNum3"
        Me.pctNum3.Size = New System.Drawing.Size(8, 14)
        Me.pctNum3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum3.Visible = False
        '
        'pctNum4
        '
        Me.pctNum4.Image = CType(resources.GetObject("pctNum4.Image"), System.Drawing.Image)
        Me.pctNum4.Location = New System.Drawing.Point(216, 268)
        Me.pctNum4.Name = "pctNum4"
        Me.pctNum4.Size = New System.Drawing.Size(8, 14)
        Me.pctNum4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum4.Visible = False
        '
        'pctNum5
        '
        Me.pctNum5.Image = CType(resources.GetObject("pctNum5.Image"), System.Drawing.Image)
        Me.pctNum5.Location = New System.Drawing.Point(224, 268)
        Me.pctNum5.Name = "pctNum5"
        Me.pctNum5.Size = New System.Drawing.Size(8, 14)
        Me.pctNum5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum5.Visible = False
        '
        'pctNum6
        '
        Me.pctNum6.Image = CType(resources.GetObject("pctNum6.Image"), System.Drawing.Image)
        Me.pctNum6.Location = New System.Drawing.Point(232, 268)
        Me.pctNum6.Name = "pctNum6"
        Me.pctNum6.Size = New System.Drawing.Size(8, 14)
        Me.pctNum6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum6.Visible = False
        '
        'pctNum7
        '
        Me.pctNum7.Image = CType(resources.GetObject("pctNum7.Image"), System.Drawing.Image)
        Me.pctNum7.Location = New System.Drawing.Point(240, 268)
        Me.pctNum7.Name = "pctNum7"
        Me.pctNum7.Size = New System.Drawing.Size(8, 14)
        Me.pctNum7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum7.Visible = False
        '
        'pctNum8
        '
        Me.pctNum8.Image = CType(resources.GetObject("pctNum8.Image"), System.Drawing.Image)
        Me.pctNum8.Location = New System.Drawing.Point(248, 268)
        Me.pctNum8.Name = "pctNum8"
        Me.pctNum8.Size = New System.Drawing.Size(8, 14)
        Me.pctNum8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum8.Visible = False
        '
        'pctNum9
        '
        Me.pctNum9.Image = CType(resources.GetObject("pctNum9.Image"), System.Drawing.Image)
        Me.pctNum9.Location = New System.Drawing.Point(256, 268)
        Me.pctNum9.Name = "pctNum9"
        Me.pctNum9.Size = New System.Drawing.Size(8, 14)
        Me.pctNum9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNum9.Visible = False
        '
        'pctScore5
        '
        Me.pctScore5.Image = CType(resources.GetObject("pctScore5.Image"), System.Drawing.Image)
        Me.pctScore5.Location = New System.Drawing.Point(271, 270)
        Me.pctScore5.Name = "pctScore5"
        Me.pctScore5.Size = New System.Drawing.Size(8, 14)
        Me.pctScore5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctScore4
        '
        Me.pctScore4.Image = CType(resources.GetObject("pctScore4.Image"), System.Drawing.Image)
        Me.pctScore4.Location = New System.Drawing.Point(279, 270)
        Me.pctScore4.Name = "pctScore4"
        Me.pctScore4.Size = New System.Drawing.Size(8, 14)
        Me.pctScore4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctScore3
        '
        Me.pctScore3.Image = CType(resources.GetObject("pctScore3.Image"), System.Drawing.Image)
        Me.pctScore3.Location = New System.Drawing.Point(287, 270)
        Me.pctScore3.Name = "pctScore3"
        Me.pctScore3.Size = New System.Drawing.Size(8, 14)
        Me.pctScore3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctScore2
        '
        Me.pctScore2.Image = CType(resources.GetObject("pctScore2.Image"), System.Drawing.Image)
        Me.pctScore2.Location = New System.Drawing.Point(295, 270)
        Me.pctScore2.Name = "pctScore2"
        Me.pctScore2.Size = New System.Drawing.Size(8, 14)
        Me.pctScore2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctScore1
        '
        Me.pctScore1.Image = CType(resources.GetObject("pctScore1.Image"), System.Drawing.Image)
        Me.pctScore1.Location = New System.Drawing.Point(303, 270)
        Me.pctScore1.Name = "pctScore1"
        Me.pctScore1.Size = New System.Drawing.Size(8, 14)
        Me.pctScore1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctHiSc1
        '
        Me.pctHiSc1.Image = CType(resources.GetObject("pctHiSc1.Image"), System.Drawing.Image)
        Me.pctHiSc1.Location = New System.Drawing.Point(303, 287)
        Me.pctHiSc1.Name = "pctHiSc1"
        Me.pctHiSc1.Size = New System.Drawing.Size(8, 14)
        Me.pctHiSc1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctHiSc2
        '
        Me.pctHiSc2.Image = CType(resources.GetObject("pctHiSc2.Image"), System.Drawing.Image)
        Me.pctHiSc2.Location = New System.Drawing.Point(295, 287)
        Me.pctHiSc2.Name = "pctHiSc2"
        Me.pctHiSc2.Size = New System.Drawing.Size(8, 14)
        Me.pctHiSc2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctHiSc3
        '
        Me.pctHiSc3.Image = CType(resources.GetObject("pctHiSc3.Image"), System.Drawing.Image)
        Me.pctHiSc3.Location = New System.Drawing.Point(287, 287)
        Me.pctHiSc3.Name = "pctHiSc3"
        Me.pctHiSc3.Size = New System.Drawing.Size(8, 14)
        Me.pctHiSc3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctHiSc4
        '
        Me.pctHiSc4.Image = CType(resources.GetObject("pctHiSc4.Image"), System.Drawing.Image)
        Me.pctHiSc4.Location = New System.Drawing.Point(279, 287)
        Me.pctHiSc4.Name = "pctHiSc4"
        Me.pctHiSc4.Size = New System.Drawing.Size(8, 14)
        Me.pctHiSc4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctHiSc5
        '
        Me.pctHiSc5.Image = CType(resources.GetObject("pctHiSc5.Image"), System.Drawing.Image)
        Me.pctHiSc5.Location = New System.Drawing.Point(271, 287)
        Me.pctHiSc5.Name = "pctHiSc5"
        Me.pctHiSc5.Size = New System.Drawing.Size(8, 14)
        Me.pctHiSc5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctHiScore
        '
        Me.pctHiScore.Image = CType(resources.GetObject("pctHiScore.Image"), System.Drawing.Image)
        Me.pctHiScore.Location = New System.Drawing.Point(139, 317)
        Me.pctHiScore.Name = "pctHiScore"
        Me.pctHiScore.Size = New System.Drawing.Size(64, 16)
        Me.pctHiScore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'pctNumAdd1
        '
        Me.pctNumAdd1.Image = CType(resources.GetObject("pctNumAdd1.Image"), System.Drawing.Image)
        Me.pctNumAdd1.Location = New System.Drawing.Point(303, 307)
        Me.pctNumAdd1.Name = "pctNumAdd1"
        Me.pctNumAdd1.Size = New System.Drawing.Size(8, 14)
        Me.pctNumAdd1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNumAdd1.Visible = False
        '
        'pctNumAdd2
        '
        Me.pctNumAdd2.Image = CType(resources.GetObject("pctNumAdd2.Image"), System.Drawing.Image)
        Me.pctNumAdd2.Location = New System.Drawing.Point(295, 307)
        Me.pctNumAdd2.Name = "pctNumAdd2"
        Me.pctNumAdd2.Size = New System.Drawing.Size(8, 14)
        Me.pctNumAdd2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNumAdd2.Visible = False
        '
        'pctNumAdd3
        '
        Me.pctNumAdd3.Image = CType(resources.GetObject("pctNumAdd3.Image"), System.Drawing.Image)
        Me.pctNumAdd3.Location = New System.Drawing.Point(287, 307)
        Me.pctNumAdd3.Name = "pctNumAdd3"
        Me.pctNumAdd3.Size = New System.Drawing.Size(8, 14)
        Me.pctNumAdd3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNumAdd3.Visible = False
        '
        'pctNumAdd4
        '
        Me.pctNumAdd4.Image = CType(resources.GetObject("pctNumAdd4.Image"), System.Drawing.Image)
        Me.pctNumAdd4.Location = New System.Drawing.Point(279, 307)
        Me.pctNumAdd4.Name = "pctNumAdd4"
        Me.pctNumAdd4.Size = New System.Drawing.Size(8, 14)
        Me.pctNumAdd4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNumAdd4.Visible = False
        '
        'pctNumAdd5
        '
        Me.pctNumAdd5.Image = CType(resources.GetObject("pctNumAdd5.Image"), System.Drawing.Image)
        Me.pctNumAdd5.Location = New System.Drawing.Point(271, 307)
        Me.pctNumAdd5.Name = "pctNumAdd5"
        Me.pctNumAdd5.Size = New System.Drawing.Size(8, 14)
        Me.pctNumAdd5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNumAdd5.Visible = False
        '
        'pctMessage
        '
        Me.pctMessage.Image = CType(resources.GetObject("pctMessage.Image"), System.Drawing.Image)
        Me.pctMessage.Location = New System.Drawing.Point(24, 279)
        Me.pctMessage.Name = "pctMessage"
        Me.pctMessage.Size = New System.Drawing.Size(96, 32)
        Me.pctMessage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctMessage.Visible = False
        '
        'pctNumA
        '
        Me.pctNumA.Image = CType(resources.GetObject("pctNumA.Image"), System.Drawing.Image)
        Me.pctNumA.Location = New System.Drawing.Point(265, 268)
        Me.pctNumA.Name = "pctNumA"
        Me.pctNumA.Size = New System.Drawing.Size(8, 14)
        Me.pctNumA.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNumA.Visible = False
        '
        'pctClear
        '
        Me.pctClear.Image = CType(resources.GetObject("pctClear.Image"), System.Drawing.Image)
        Me.pctClear.Location = New System.Drawing.Point(24, 339)
        Me.pctClear.Name = "pctClear"
        Me.pctClear.Size = New System.Drawing.Size(96, 32)
        Me.pctClear.Visible = False
        '
        'pctOver
        '
        Me.pctOver.Image = CType(resources.GetObject("pctOver.Image"), System.Drawing.Image)
        Me.pctOver.Location = New System.Drawing.Point(123, 339)
        Me.pctOver.Name = "pctOver"
        Me.pctOver.Size = New System.Drawing.Size(96, 32)
        Me.pctOver.Visible = False
        '
        'pctCursor3
        '
        Me.pctCursor3.BackColor = System.Drawing.Color.Fuchsia
        Me.pctCursor3.Location = New System.Drawing.Point(198, 59)
        Me.pctCursor3.Name = "pctCursor3"
        Me.pctCursor3.Size = New System.Drawing.Size(36, 36)
        Me.pctCursor3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctCursor3.Visible = False
        '
        'pctNext3
        '
        Me.pctNext3.Image = CType(resources.GetObject("pctNext3.Image"), System.Drawing.Image)
        Me.pctNext3.Location = New System.Drawing.Point(240, 62)
        Me.pctNext3.Name = "pctNext3"
        Me.pctNext3.Size = New System.Drawing.Size(32, 32)
        Me.pctNext3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctNext3.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(253, 281)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.pctOver)
        Me.Controls.Add(Me.pctClear)
        Me.Controls.Add(Me.pctNumA)
        Me.Controls.Add(Me.pctMessage)
        Me.Controls.Add(Me.pctNumAdd1)
        Me.Controls.Add(Me.pctNumAdd2)
        Me.Controls.Add(Me.pctNumAdd3)
        Me.Controls.Add(Me.pctNumAdd4)
        Me.Controls.Add(Me.pctNumAdd5)
        Me.Controls.Add(Me.pctHiScore)
        Me.Controls.Add(Me.pctScore)
        Me.Controls.Add(Me.pctHiSc1)
        Me.Controls.Add(Me.pctHiSc2)
        Me.Controls.Add(Me.pctHiSc3)
        Me.Controls.Add(Me.pctHiSc4)
        Me.Controls.Add(Me.pctHiSc5)
        Me.Controls.Add(Me.pctScore1)
        Me.Controls.Add(Me.pctScore2)
        Me.Controls.Add(Me.pctScore3)
        Me.Controls.Add(Me.pctScore4)
        Me.Controls.Add(Me.pctScore5)
        Me.Controls.Add(Me.pctNum9)
        Me.Controls.Add(Me.pctNum8)
        Me.Controls.Add(Me.pctNum7)
        Me.Controls.Add(Me.pctNum6)
        Me.Controls.Add(Me.pctNum5)
        Me.Controls.Add(Me.pctNum4)
        Me.Controls.Add(Me.pctNum3)
        Me.Controls.Add(Me.pctNum2)
        Me.Controls.Add(Me.pctNum1)
        Me.Controls.Add(Me.pctNum0)
        Me.Controls.Add(Me.pctArrowRt)
        Me.Controls.Add(Me.pctArrowLt)
        Me.Controls.Add(Me.pctArrowDn)
        Me.Controls.Add(Me.pctArrowUp)
        Me.Controls.Add(Me.pctCard11)
        Me.Controls.Add(Me.pctCard10)
        Me.Controls.Add(Me.pctCursor3)
        Me.Controls.Add(Me.pctCursor2)
        Me.Controls.Add(Me.pctCursor1)
        Me.Controls.Add(Me.pctNext3)
        Me.Controls.Add(Me.pctNext2)
        Me.Controls.Add(Me.pctNext1)
        Me.Controls.Add(Me.pctStart)
        Me.Controls.Add(Me.pctBa30)
        Me.Controls.Add(Me.pctBa29)
        Me.Controls.Add(Me.pctBa28)
        Me.Controls.Add(Me.pctBa27)
        Me.Controls.Add(Me.pctBa26)
        Me.Controls.Add(Me.pctBa25)
        Me.Controls.Add(Me.pctBa24)
        Me.Controls.Add(Me.pctBa23)
        Me.Controls.Add(Me.pctBa22)
        Me.Controls.Add(Me.pctSel09)
        Me.Controls.Add(Me.pctSel08)
        Me.Controls.Add(Me.pctSel07)
        Me.Controls.Add(Me.pctSel06)
        Me.Controls.Add(Me.pctSel05)
        Me.Controls.Add(Me.pctSel04)
        Me.Controls.Add(Me.pctSel03)
        Me.Controls.Add(Me.pctSel02)
        Me.Controls.Add(Me.pctSel01)
        Me.Controls.Add(Me.pctCard12)
        Me.Controls.Add(Me.pctSel10)
        Me.Controls.Add(Me.pctCard09)
        Me.Controls.Add(Me.pctCard08)
        Me.Controls.Add(Me.pctCard07)
        Me.Controls.Add(Me.pctCard06)
        Me.Controls.Add(Me.pctCard05)
        Me.Controls.Add(Me.pctCard04)
        Me.Controls.Add(Me.pctCard03)
        Me.Controls.Add(Me.pctCard02)
        Me.Controls.Add(Me.pctCard01)
        Me.Controls.Add(Me.pctBa21)
        Me.Controls.Add(Me.pctBa20)
        Me.Controls.Add(Me.pctBa19)
        Me.Controls.Add(Me.pctBa18)
        Me.Controls.Add(Me.pctBa17)
        Me.Controls.Add(Me.pctBa16)
        Me.Controls.Add(Me.pctBa15)
        Me.Controls.Add(Me.pctBa14)
        Me.Controls.Add(Me.pctBa13)
        Me.Controls.Add(Me.pctBa12)
        Me.Controls.Add(Me.pctBa11)
        Me.Controls.Add(Me.pctBa10)
        Me.Controls.Add(Me.pctBa09)
        Me.Controls.Add(Me.pctBa08)
        Me.Controls.Add(Me.pctBa07)
        Me.Controls.Add(Me.pctBa06)
        Me.Controls.Add(Me.pctBa05)
        Me.Controls.Add(Me.pctBa04)
        Me.Controls.Add(Me.pctBa03)
        Me.Controls.Add(Me.pctBa02)
        Me.Controls.Add(Me.pctBa01)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu1
        Me.Name = "Form1"
        Me.Text = "Colums"
        Me.ResumeLayout(False)

    End Sub

End Class
