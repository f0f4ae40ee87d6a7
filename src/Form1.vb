' Runs the window of a desk calculator with two memory slots, driven by both mouse buttons and
' keys typed into the hidden entry box TextBox2. Every button handler and TextBox2_KeyDown funnels
' into a few worker routines (digits, operators, equals, memory, other keys, clipboard), which
' change the shared CalcEngine held in cls1 and then redraw the monitor TextBox1, the operator
' strip TextBox3 and the memory list ListBox1. The entry is built by reformatting cls1.Hyoji as
' text, with cls1.Omomi a power of ten whose digit count less one is the number of decimals typed
' so far. While cls1.Err is set, the digit, operator, equals, memory (except list selection),
' paste and other-key routines return at once, and in this form only the C and CE paths clear it.
' Each mouse handler then runs btn_Sleep and hands focus back to TextBox2 so that keys keep
' reaching TextBox2_KeyDown.
Imports System.Threading

Public Class Form1
    '------------------------------------------------------------
    'フォームの生成
    '------------------------------------------------------------
    Public Sub New()

        ' InitializeComponent() 呼び出しは、Windows フォーム デザイナーに必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Shared calculator state that every handler reads and writes; it is created in RefreshReg
    ''' during Form1_Load, so nothing may touch it before the form has loaded.
    ''' </summary>
    Dim cls1 As CalcEngine
    ''' <summary>
    ''' Read only in Form1_Load, for the window icon and the title text.
    ''' </summary>
    Dim cls2 As ExecutableInfo
    Dim frm4 As Form4

    Dim bolMemoPas As Boolean = False '開＝ true 閉じ＝false 

    Private strMPass As String = "PASSWORD_PLACEHOLDER"      'パスワード
    Private strMPassReg As String = "Software\Calculator"
    Private strMPassRegName As String = "Pass"

    Private Declare Function GetForegroundWindow Lib "user32" () As Long

    ''' <summary>
    ''' RefreshReg must run before the first orgFormat call below, because orgFormat reads
    ''' cls1.Omomi and cls1.Hyoji_Keta and cls1 does not exist until RefreshReg creates it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cls2 = New ExecutableInfo
        Me.Icon = cls2.Icon
        Me.Text = cls2.ProductName
        '＊アセンブリ情報からタイトルバーに製品名を表示するには
        'ExecutableInfoにある[欄外ExecutableInfo.ProductName]を[Application.productName]と書いてください*

        Call RefreshReg()   'エンジン生成とメモリー一覧の表示

        TextBox1.Text = Me.orgFormat(cls1.Hyoji)   'カンマ区切り表示で表示
        TextBox3.Text = ""
        ' Keys are handled only in TextBox2_KeyDown, so the form starts with focus there rather
        ' than on any button.
        TextBox2.Focus()    'キーワンタッチ用入力ボックスにフォーカスを与える

        ToolTip1.SetToolTip(btn_Copy, "モニターの値をクリップボードにコピーします")
        ToolTip1.SetToolTip(btn_Paste, "クリップボードの値をモニターに貼り付けます")
    End Sub
    '-------------------------------------------------------------
    'Cボタン押下
    '-------------------------------------------------------------
    Private Sub C_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C_Button.MouseDown
        ' Only the left button acts; btn_Sleep and the return of focus to TextBox2 run for any
        ' mouse button. Every button handler below follows this same pattern.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Clear_Button_MouseDown("C")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '-------------------------------------------------------------
    'CEボタン押下
    '-------------------------------------------------------------
    Private Sub CE_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CE_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Clear_Button_MouseDown("E")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '----------------------------------------------------------------
    'CE及びCボタン処理
    '---------------------------------------------------------------
    Private Sub Clear_Button_MouseDown(ByVal strButton As String)
        TextBox1.ForeColor = Color.Black    'ﾓﾆﾀｰの文字色を黒に初期化

        Select Case strButton
            ' Resets the whole calculation, including the pending left side, right side and
            ' operator, but never touches the memory slots, MemoErr or the selected Index.
            Case "C"    '全将クリア(ﾒﾓﾘﾒｰ像外)
                cls1.Hyoji = 0
                cls1.Omomi = 1
                cls1.Syosu = False
                cls1.Syoki = False
                cls1.Sahen = ""
                cls1.Uhen = ""
                cls1.Enzan = ""
                cls1.Back = True
                cls1.Err = False
                cls1.Equal = False
                cls1.ErrHyoji = ""
                cls1.Enzansi = False
                TextBox1.Text = Me.orgFormat(cls1.Hyoji)    'カンマ区切り表示で表示
                TextBox3.Text = ""

            Case "E"    '現在クリア（均等の記号は消える） '算式ボックス
                '（算式の場合は入力中の数値だけゼロにする）
                If cls1.Equal = True Then   '直前が＝押下の場合
                    TextBox3.Text = ""
                Else
                    Select Case cls1.Enzan  '直前が八則演算記号ボタン押下の場合
                        Case "+"
                            TextBox3.Text = "＋　　　　　"
                        Case "-"
                            TextBox3.Text = "　－　　　　"
                        Case "*"
                            TextBox3.Text = "　　×　　　"
                        Case "/"
                            TextBox3.Text = "　　　÷　　"
                        Case Else
                            TextBox3.Text = ""
                    End Select
                End If
                ' Only the entry is zeroed: Sahen, Uhen and Enzan are kept, so the pending
                ' operation still completes with whatever is typed next.
                cls1.Hyoji = 0
                cls1.Omomi = 1
                cls1.Syosu = False
                cls1.Syoki = False
                cls1.Back = True
                cls1.Err = False
                cls1.Equal = False
                cls1.ErrHyoji = ""
                ' With Enzansi True, an operator pressed straight after CE only swaps cls1.Enzan
                ' and does not run Keisan on the zeroed entry; the next digit sets it back to
                ' False.
                cls1.Enzansi = True 'クリア直後の-→＋または＋→－の場合符号を強制表示
                'パネルと文字列は初期化せずにゼロにする
                TextBox1.Text = Me.orgFormat(cls1.Hyoji)    'カンマ区切り表示で表示

        End Select
    End Sub
    '------------------------------------------------------------
    '0～9ボタンクリック
    '------------------------------------------------------------
    Private Sub Button0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button0.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("0")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    Private Sub Button1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("1")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    Private Sub Button2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("2")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    Private Sub Button3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("3")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    Private Sub Button4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("4")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    Private Sub Button5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("5")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    Private Sub Button6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("6")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    Private Sub Button7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button7.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("7")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    Private Sub Button8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button8.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("8")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    Private Sub Button9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button9.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Suji_Button_MouseDown("9")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '----------------------------------------------------------------
    '0～9ボタン処理
    '　引数　 OUKA  押されたボタン
    '----------------------------------------------------------------
    Private Sub Suji_Button_MouseDown(ByVal Ouka As String)
        Dim strShosu As String = ""        '小数部分取得用変数
        Dim IntHousu() As String = {"", ""}  '仮数部分取得用変数（初期化）

        TextBox1.ForeColor = Color.Black    'ﾓﾆﾀｰの文字色を黒に初期化

        '-----計算結果が99999999999.超えてエラーの場合は何もしない
        If cls1.Err Then Exit Sub
        '-----計算結果が99999999999.超えてエラーの場合は何もしない

        If cls1.Syoki = True Then
            cls1.Hyoji = 0  '表示クリア
            cls1.Syosu = False
            cls1.Omomi = 1  '履歴クリア
            cls1.Back = True
        End If
        ' Rebuilds the typed text: format to 11 decimals, split at the point, then keep only as
        ' many decimals as Omomi has digits minus one. For example, Hyoji 12.5 with Omomi 10 gives
        ' "12.50000000000", then "12" and "50000000000", then "12.5", which is 4 characters.
        strShosu = Format(cls1.Hyoji, "0.00000000000")       '小数点以下11桁まで取得
        IntHousu = strShosu.Split(".")
        If cls1.Hyoji < 0 Then
            ' The minus sign is removed so that a negative entry is allowed the same number of
            ' digits as a positive one.
            IntHousu(0) = IntHousu(0).Substring(1)
        End If
        IntHousu(0) = IntHousu(0) & "." & IntHousu(1).Substring(0, cls1.Omomi.ToString().Length - 1)    '履歴あり整数(文字列)
        '入力可能チェック　※仮数で桁数をカウント
        If IntHousu(0).Length > cls1.Hyoji_Keta Then
            Exit Sub
        End If

        ' The digit goes to cls1 through AddHyoji; the redraw below shows whatever cls1.Hyoji
        ' holds after that.
        cls1.AddHyoji = Ouka    '入力値を格納する
        cls1.Syoki = False

        TextBox1.Text = Me.orgFormat(cls1.Hyoji)    'カンマ区切り表示で表示

        ' Clearing Enzansi lets the next operator press call Keisan with this entry.
        cls1.Enzansi = False    '符号変更強制表示を解除する
    End Sub
    '------------------------------------------------------------
    'Aボタンクリック
    '------------------------------------------------------------
    Sub MAC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MAC.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Memo_Button_MouseDown("A")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '------------------------------------------------------------
    'Cボタンクリック
    '------------------------------------------------------------
    Private Sub MC_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MC_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Memo_Button_MouseDown("C")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '------------------------------------------------------------
    'M+ボタンクリック
    '------------------------------------------------------------
    Private Sub MTASU_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MTASU_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Memo_Button_MouseDown("+")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '------------------------------------------------------------
    'M-ボタンクリック
    '------------------------------------------------------------
    Private Sub MHIKU_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MHIKU_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Memo_Button_MouseDown("-")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '------------------------------------------------------------
    'Rボタンクリック
    '------------------------------------------------------------
    Private Sub MR_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MR_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Memo_Button_MouseDown("R")
            ' Clearing Equal lets the recalled value become cls1.Uhen when equals is pressed, and
            ' lets the next operator press compute with it.
            cls1.Equal = False
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '------------------------------------------------------------
    'ListBox1 MouseDown イベント
    '------------------------------------------------------------
    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Memo_Button_MouseDown("L")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '-----------------------------------------------------------
    'メモボタン処理
    '　引数   strButton  押されたボタン
    '-----------------------------------------------------------
    Public Sub Memo_Button_MouseDown(ByVal strButton As String)
        Dim Work1 As Decimal = 0
        Dim Overflow As Boolean = False
        Dim DESError As Integer
        Dim strWork2 As String = ""
        DESError = 0

        TextBox1.ForeColor = Color.Black    'ﾓﾆﾀｰの文字色を黒に初期化

        '-----計算結果が99999999999.超えてエラーの場合は何もしない（メモリー選択は除く）
        If cls1.Err And strButton <> "L" Then Exit Sub
        '-----計算結果が99999999999.超えてエラーの場合は何もしない

        Select Case strButton
            Case "R"    '呼出し
                ' A slot that overflowed earlier cannot be recalled; the monitor shows the
                ' overflow text, and Err plus Back False lock input until C or CE.
                If cls1.MemoErr Then    'ﾒﾓを超えている時
                    TextBox1.Text = "ｵｰﾊﾞｰﾌﾛｰ"
                    cls1.Back = False
                    cls1.Err = True
                    Exit Sub
                End If
                cls1.Hyoji = cls1.Memo(cls1.Index)  '呼出し後
                Dim disp As String = ""
                ' Recall rounds the value to the decimals that fit the display. FixLength becomes
                ' Hyoji_Keta minus the number of integer digits. If Hyoji_Keta were 12 and the
                ' slot held 3.25, FixLength is 11, divisor is 10^11 and the format string is "0."
                ' followed by 12 zeros.
                Dim FixLength As Integer = CStr(Fix(Math.Abs(cls1.Hyoji))).Length
                FixLength = cls1.Hyoji_Keta - FixLength
                Dim FormatStr As String = "0."
                ' The loop runs FixLength+1 times, so the format string has one more decimal place
                ' than the rounding keeps, and that extra place is always zero.
                For i As Integer = 0 To FixLength
                    FormatStr = FormatStr & "0"
                Next i
                Dim divisor As Decimal = 10 ^ FixLength
                ' Rounds away from zero: Ceiling for positive values, Floor for zero and
                ' negatives. 3.25 times 10^11 is already whole, so it stays 3.25 and formats as
                ' "3.250000000000".
                If cls1.Hyoji > 0 Then
                    disp = Format(Math.Ceiling(cls1.Hyoji * divisor) / divisor, FormatStr)
                Else
                    disp = Format(Math.Floor(cls1.Hyoji * divisor) / divisor, FormatStr)
                End If
                Dim dispv() As String = disp.Split(".")
                ' Once trailing zeros are trimmed, "250000000000" becomes "25", so DecLength is 2.
                dispv(1) = dispv(1).TrimEnd("0")
                Dim DecLength As Integer = dispv(1).Length
                ' Omomi is rebuilt so that later digit entry and backspace see the recalled
                ' decimals as typed: 3.25 gives 10^2 = 100, which means two decimals.
                If cls1.Hyoji = 0 Then
                    cls1.Omomi = 1
                ElseIf cls1.Hyoji < 10 Or DecLength < 11 Then
                    cls1.Omomi = 10 ^ dispv(1).Length
                Else
                    ' Because ^ binds tighter than -, this is (10^n)-1. With n = 11 it gives
                    ' 99999999999, an 11-digit number, so orgFormat keeps 10 decimals instead of
                    ' 11.
                    cls1.Omomi = 10 ^ dispv(1).Length - 1
                End If
                ' orgFormat2 trims trailing zeros rather than reading Omomi, so the recalled value
                ' shows only its significant decimals.
                TextBox1.Text = Me.orgFormat2(cls1.Hyoji)
                cls1.Back = True
                ' Syoki makes the next digit start a new entry, Back lets backspace edit the
                ' recalled value, and Enzansi False lets the next operator compute with it.
                cls1.Syoki = True
                cls1.Enzansi = False
            Case "+"    'メモリー中に加算(M+)
                If cls1.MemoErr Then Exit Sub 'メモボタンセット

                ' The sum is checked before it is stored, so an overflow never reaches cls1.Memo.
                Work1 = cls1.Memo(cls1.Index) + cls1.Hyoji  'カレント計算前準備

                ' Overflow and strWork2 are read after this call; when Overflow is False, strWork2
                ' is parsed with Decimal.Parse, so it must then hold a numeric string.
                cls1.Keka_Check(Work1, Overflow, strWork2)
                If Overflow Then    'ｵｰﾊﾞｰﾌﾛｰ処理
                    ' MemoErr is the flag of the selected slot. After an overflow, M+ and M- on that
                    ' slot return at once, and MR shows the overflow, until MC or MA clears the flag.
                    ListBox1.Items.Item(cls1.Index) = "ｵｰﾊﾞｰﾌﾛｰ"
                    cls1.MemoErr = True
                Else                '正常処理
                    cls1.Memo(cls1.Index) = Decimal.Parse(strWork2)
                    ListBox1.Items.Item(cls1.Index) = Me.orgFormat2(cls1.Memo(cls1.Index))
                    ' The stored value stays on the monitor, and Syoki makes the next digit start
                    ' a fresh entry instead of extending it.
                    cls1.Back = True
                    cls1.Syoki = True
                End If
            Case "-"    '選択中のメモリーから減算(M-)
                If cls1.MemoErr Then Exit Sub 'メモボタンセット

                ' Same steps as M+, with the entry subtracted from the slot.
                Work1 = cls1.Memo(cls1.Index) - cls1.Hyoji

                cls1.Keka_Check(Work1, Overflow, strWork2)
                If Overflow Then    'ｵｰﾊﾞｰﾌﾛｰ処理
                    ListBox1.Items.Item(cls1.Index) = "ｵｰﾊﾞｰﾌﾛｰ"
                    cls1.MemoErr = True
                Else                '正常処理
                    cls1.Memo(cls1.Index) = Decimal.Parse(strWork2)
                    ListBox1.Items.Item(cls1.Index) = Me.orgFormat2(cls1.Memo(cls1.Index))
                    cls1.Back = True
                    cls1.Syoki = True
                End If
            Case "A"    '全クリア(MA)
                ' Omomi is reset before the list is refilled, because orgFormat takes its number
                ' of decimals from cls1.Omomi and not from the value passed in, so each entry
                ' shows its integer part followed by a point.
                cls1.Omomi = 1
                cls1.Memo_Init()
                ListBox1.Items.Clear()
                Try
                    DESError = 0
                    ' Refills one list entry for each of the two slots, 0 and 1, in the same way
                    ' as RefreshReg.
                    For DESError = 0 To 1            'DES結果を検索
                        ListBox1.Items.Add(Me.orgFormat(cls1.Memo(DESError)))    '表示
                    Next DESError
                    ' Reselecting cls1.Index keeps the highlighted entry in step with the slot the
                    ' memory keys act on.
                    ListBox1.SelectedIndex = cls1.Index
                Catch expt As Exception
                    MsgBox("レジストリが改変された恐れがあります。お手数ですが送金確認番号をもう一度入力してください", MsgBoxStyle.Exclamation, "警告メッセージ")
                End Try
            Case "C"    '№のメモリー内容をクリア(MC)
                ' Only the selected slot is zeroed, and its entry is redrawn with orgFormat after
                ' Omomi is reset to 1.
                cls1.Omomi = 1
                cls1.Memo(cls1.Index) = 0
                ListBox1.Items.Item(cls1.Index) = Me.orgFormat(cls1.Memo(cls1.Index))
                ' Clearing the slot re-enables M+ and M- on it; the other slot keeps its flag.
                cls1.MemoErr = False

            Case "L"    'ListBox操作でlisiboxの選択インデックスを変更後、その値で変数を上書きする
                ' Takes the index from the list after the user has changed the selection, so list
                ' clicks and the Up and Down keys both end with cls1.Index matching the highlight.
                cls1.Index = ListBox1.SelectedIndex
        End Select
    End Sub

    '------------------------------------------------------------
    '四則演算記号マウスボタン押下
    '------------------------------------------------------------
    Private Sub TASU_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TASU_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Enzan_Button_MouseDown("+")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub

    Private Sub WARU_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles WARU_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Enzan_Button_MouseDown("/")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub

    Private Sub HIKU_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HIKU_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Enzan_Button_MouseDown("-")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub

    Private Sub KAKERU_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles KAKERU_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Enzan_Button_MouseDown("*")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '--------------------------------------------------------------------
    '四則演算記号マウスボタン押下時の処理
    '   OUKA    押されたボタン
    '--------------------------------------------------------------------
    Private Sub Enzan_Button_MouseDown(ByVal Ouka As String)
        '-----計算結果が99999999999.超えてエラーの場合は何もしない
        If cls1.Err Then Exit Sub
        '-----計算結果が99999999999.超えてエラーの場合は何もしない

        '直前が＝でない場合にのみ計算を行う
        If cls1.Sahen = "" Then
            ' Sahen and Uhen are compared with "" here, so they hold the entry as text; an empty
            ' Sahen means no left side has been taken yet.
            cls1.Sahen = cls1.Hyoji
        Else
            cls1.Uhen = cls1.Hyoji
        End If
        If cls1.Uhen <> "" Then
            ' Equal True means the entry is an equals result that is now the left side; Enzansi
            ' True means no digit has been typed since the last operator or CE. In either case
            ' running Keisan would reuse a stale right side.
            If (cls1.Equal = False And cls1.Enzansi = False) Then
                cls1.Keisan()
                ' On overflow the message from the engine replaces the display, and the operator
                ' is not recorded because the routine returns before Enzan is set.
                If cls1.Err Then    'ｵｰﾊﾞｰﾌﾛｰ時の処理
                    TextBox1.Text = cls1.ErrHyoji
                    Exit Sub
                End If
                ' The result becomes the left side of the next step, which is what lets operations
                ' chain without pressing equals.
                cls1.Sahen = cls1.Hyoji
                TextBox1.Text = Me.orgFormat(cls1.Hyoji)
            End If
        End If


        cls1.Syoki = True
        cls1.Enzan = Ouka
        ' Each symbol is placed in its own column of the strip so that the pending operator can be
        ' seen.
        Select Case cls1.Enzan
            Case "+"
                TextBox3.Text = "＋　　　　　"
            Case "-"
                TextBox3.Text = "　－　　　　"
            Case "*"
                TextBox3.Text = "　　×　　　"
            Case "/"
                TextBox3.Text = "　　　÷　　"
            Case Else
                TextBox3.Text = ""
        End Select
        ' Back False stops backspace from editing a value that came from an operator press rather
        ' than from typing.
        cls1.Back = False
        cls1.Equal = False
        cls1.Enzansi = True 'クリア直後の-→＋または＋→－の場合符号を強制表示
    End Sub
    '------------------------------------------------------------
    'EQUALボタン押下
    '------------------------------------------------------------
    Private Sub EQUAL_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EQUAL_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call Keisan_Button_MouseDown()
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '-----------------------------------------------------------------
    '計算実行
    '　 　必要な変数
    '　　　  SAHEN　　左辺
    '　　　UHEN　　右辺
    '　　　      Hyouji  左辺を含めた式の表示
    '-----------------------------------------------------------------
    Private Sub Keisan_Button_MouseDown()
        '-----計算結果が99999999999.超えてエラーの場合は何もしない
        If cls1.Err Then Exit Sub
        '-----計算結果が99999999999.超えてエラーの場合は何もしない
        '-----左辺があらかじめ入力されてない場合は=以降処理も行わない
        If cls1.Sahen = "" Then Exit Sub
        ' An empty strip means no operator is pending, for example when equals is pressed twice or
        ' straight after C.
        If TextBox3.Text = String.Empty Then Exit Sub
        '-----左辺があらかじめ入力されてない場合は=以降処理も行わない
        If Not cls1.Equal Then cls1.Uhen = cls1.Hyoji  '符号変更による＝後の更新を防ぐために追加

        cls1.Keisan()       '計算を行う
        If cls1.Err Then    'ｵｰﾊﾞｰﾌﾛｰ発生
            TextBox1.Text = cls1.ErrHyoji
            TextBox1.ForeColor = Color.Black
        Else
            ' Red for negative and blue for positive results; the next digit, clear, memory or
            ' other-key action sets the colour back to black.
            If cls1.Hyoji < 0 Then      '結果がマイナス
                TextBox1.ForeColor = Color.Red  '文字色を赤
            ElseIf cls1.Hyoji > 0 Then  '結果がプラス
                TextBox1.ForeColor = Color.Blue '文字色を青
            Else                        '結果がゼロ
                TextBox1.ForeColor = Color.Black        '文字色を黒
            End If
            ' Syoki makes the next digit start a new number, while Equal True makes a following
            ' operator take this result as its left side without calling Keisan.
            cls1.Syoki = True
            cls1.Sahen = cls1.Hyoji
            TextBox1.Text = Me.orgFormat(cls1.Hyoji)
            TextBox3.Text = String.Empty
            cls1.Uhen = String.Empty
            cls1.Sahen = String.Empty
            cls1.Equal = True
            cls1.Enzansi = False  'クリア直後の-→＋または＋→－の場合符号を強制表示
        End If
    End Sub
    '------------------------------------------------------------
    'その他のキー押下
    '------------------------------------------------------------
    Private Sub SIGN_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SIGN_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call OTHER_Button_MouseDown("P")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub

    Private Sub BACK_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BACK_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call OTHER_Button_MouseDown("B")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub

    Private Sub TEN_Button_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TEN_Button.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call OTHER_Button_MouseDown(".")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub
    '--------------------------------------------------------------
    'その他キー押下時の処理
    '   OUKA    押されたボタン
    '--------------------------------------------------------------
    Private Sub OTHER_Button_MouseDown(ByVal Ouka As String)
        Dim strShosu As String = ""        '小数部分取得用変数
        Dim IntHousu() As String = {"", ""}  '仮数部分取得用変数（初期化）

        TextBox1.ForeColor = Color.Black    'ﾓﾆﾀｰの文字色を黒に初期化

        '-----計算結果が99999999999.超えてエラーの場合は何もしない
        If cls1.Err Then Exit Sub
        '-----計算結果が99999999999.超えてエラーの場合は何もしない
        Select Case Ouka
            Case "P"    '符号変更
                ' Flips the sign in place and leaves Syoki, Omomi and the operator state as they
                ' were, so this works on a result as well as on an entry.
                cls1.Hyoji = cls1.Hyoji * (-1)
                TextBox1.Text = Me.orgFormat(cls1.Hyoji)
            Case "B"    'バックスペースボタンマウス押下イベント
                '-----Backボタンは直前が+-/*=に続く数字入力の場合のみ有効
                If cls1.Back = False Then Exit Sub
                ' Builds the same text as the digit routine, but keeps the minus sign so the
                ' length checks below can allow for it.
                strShosu = Format(cls1.Hyoji, "0.00000000000")       '小数点以下11桁まで取得
                IntHousu = strShosu.Split(".")
                IntHousu(0) = IntHousu(0) & "." & IntHousu(1).Substring(0, cls1.Omomi.ToString().Length - 1)    '履歴あり整数(文字列)
                ' A single digit left is replaced by zero: "-5." is 3 characters, so it is zeroed,
                ' while "-12." is 4 characters and goes on.
                If IntHousu(0).Substring(0, 1) = "-" Then
                    If IntHousu(0).Length <= 3 Then
                        cls1.Hyoji = 0
                        cls1.Omomi = 1
                        cls1.Syosu = False
                        TextBox1.Text = Me.orgFormat(cls1.Hyoji)    'カンマ区切り表示で表示
                        Exit Sub
                    End If
                Else
                    ' Without a sign the limit is one character lower: "5." is 2 characters and is
                    ' zeroed, while "12." goes on.
                    If IntHousu(0).Length < 3 Then      'マイナス符号が無い場合
                        cls1.Hyoji = 0
                        cls1.Omomi = 1
                        cls1.Syosu = False
                        TextBox1.Text = Me.orgFormat(cls1.Hyoji)    'カンマ区切り表示で表示
                        Exit Sub
                    End If
                End If
                ' The point was typed with no decimals after it, so only the Syosu flag goes; the
                ' value is unchanged, and the display still ends in a point because orgFormat
                ' always adds one.
                If IntHousu(0).Substring(IntHousu(0).Length - 1, 1) = "." And cls1.Syosu = True Then
                    cls1.Hyoji = Decimal.Parse(IntHousu(0).Substring(0, IntHousu(0).Length - 1))
                    cls1.Syosu = False
                Else
                    If IntHousu(0).Substring(IntHousu(0).Length - 1, 1) = "." Then
                        ' With no decimals pending, both the point and the last integer digit are
                        ' dropped: "123." gives "12".
                        cls1.Hyoji = Decimal.Parse(IntHousu(0).Substring(0, IntHousu(0).Length - 2))
                    Else
                        ' Drops the last typed decimal and shrinks Omomi by one power of ten:
                        ' "12.34" with Omomi 100 becomes 12.3 with Omomi 10, and one more press
                        ' gives "12." with Omomi 1.
                        cls1.Hyoji = Decimal.Parse(IntHousu(0).Substring(0, IntHousu(0).Length - 1))
                        cls1.Omomi = cls1.Omomi / 10
                        cls1.Syosu = True
                    End If
                End If
                TextBox1.Text = Me.orgFormat(cls1.Hyoji)    'カンマ区切り表示で表示
                ' Clearing Syoki keeps the edited value as the entry, so the next digit extends it
                ' instead of starting again.
                cls1.Syoki = False
            Case "."    '小数点
                ' After a result or a recall, pressing the point starts a new entry at 0.
                If cls1.Syoki Then  '初期化
                    cls1.Hyoji = 0
                    cls1.Syoki = False
                    cls1.Omomi = 1
                    cls1.Back = True
                End If
                ' Only Syosu changes, so the display stays "0." until a digit follows.
                cls1.Syosu = True
                TextBox1.Text = Me.orgFormat(cls1.Hyoji)    'カンマ区切り表示で表示
        End Select
    End Sub
    '----------------------------------------------------------------------
    '入力ボックス(TextBox2)キーダウンイベント
    '　　キーボードから電卓の操作を行う
    '----------------------------------------------------------------------
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' The box is emptied on every key, so it never collects typed characters and acts only as
        ' a key receiver.
        TextBox2.Text = ""

        If e.Alt Then           'ALTキーが押されている場合は処理を行わない
            e.Handled = True
            Exit Sub
        End If

        ' This test must come before the plain Shift test, because e.Shift is also True when Ctrl
        ' and Shift are held together.
        If e.Control And e.Shift Then
            e.Handled = True
            Exit Sub
        End If

        ' With Shift held, only the numeric-keypad operator keys act; a shifted digit is ignored.
        If e.Shift Then     'シフトキーが押されている場合はテンキーの演算記号のみ処理する
            Select Case e.KeyCode
                Case Keys.Add     '+
                    Call Enzan_Button_MouseDown("+")
                Case Keys.Subtract '-
                    Call Enzan_Button_MouseDown("-")
                Case Keys.Divide '/
                    Call Enzan_Button_MouseDown("/")
                Case Keys.Multiply '*
                    Call Enzan_Button_MouseDown("*")
            End Select
            e.Handled = True
            Exit Sub
        End If
        ' Modifiers must equal Control exactly, so Ctrl combined with another modifier never
        ' reaches this block.
        If e.Modifiers = Keys.Control Then      'コントロールキーが押されている場合の処理
            Try
                Select Case e.KeyCode
                    ' Ctrl+7, Ctrl+8 and Ctrl+9 give MA, MC and MR. The same keys without Ctrl are
                    ' digits, which is why this block exits before the main Select.
                    Case Keys.D7, Keys.NumPad7 'ﾒﾓﾘｰ全クリア
                        Call Memo_Button_MouseDown("A")
                    Case Keys.D8, Keys.NumPad8 'ﾒﾓﾘｰクリア
                        Call Memo_Button_MouseDown("C")
                    Case Keys.D9, Keys.NumPad9 'ﾒﾓﾘｰ呼出し
                        Call Memo_Button_MouseDown("R")
                    ' Ctrl+1 and Ctrl+2 set the list selection and cls1.Index together, so the
                    ' memory keys act on the slot that is highlighted.
                    Case Keys.D1, Keys.NumPad1  '1番メモモードに変更
                        ListBox1.SelectedIndex = 0
                        cls1.Index = 0
                    Case Keys.D2, Keys.NumPad2   '2番メモモードに変更
                        ListBox1.SelectedIndex = 1
                        cls1.Index = 1
                    Case Keys.C  'コピー
                        Call CopyAndPaste("Copy")
                    Case Keys.V 'ペースト
                        Call CopyAndPaste("Paste")
                    Case Keys.D 'クリア
                        Call CopyAndPaste("Clear")
                End Select
            Catch expt As Exception
                MsgBox("レジストリが改変された恐れがあります。お手数ですが送金確認番号をもう一度入力してください", MsgBoxStyle.Exclamation, "警告メッセージ")
            End Try
            e.Handled = True
            Exit Sub
        End If

        Select Case e.KeyCode
            ' With two slots, both branches toggle between 0 and 1. Each branch sets the list
            ' selection and then calls "L" so that cls1.Index is read back from the list.
            Case Keys.Up 'Upキー
                If cls1.Index > 0 Then 'メモモード2なら1に変更
                    cls1.Index = cls1.Index - 1
                    ListBox1.SelectedIndex = cls1.Index
                    Call Memo_Button_MouseDown("L")
                ElseIf cls1.Index = 0 Then 'メモモード1なら2に変更
                    cls1.Index = cls1.Index + 1
                    ListBox1.SelectedIndex = cls1.Index
                    Call Memo_Button_MouseDown("L")
                End If

            Case Keys.Down 'Downキー
                'listbox1のﾒﾓﾘ切替え
                If (cls1.Index < 1 And ListBox1.Items.Count < 3) _
                   Or (cls1.Index < 4 And ListBox1.Items.Count > 4) Then 'メモモード1なら2に変更
                    cls1.Index = cls1.Index + 1
                    ListBox1.SelectedIndex = cls1.Index
                    Call Memo_Button_MouseDown("L")
                Else                        'メモモード2なら1に変更
                    cls1.Index = cls1.Index - 1
                    ListBox1.SelectedIndex = cls1.Index
                    Call Memo_Button_MouseDown("L")
                End If
            Case Keys.PageUp 'PageUpキー
                Call Memo_Button_MouseDown("+")
            Case Keys.PageDown 'PageDownキー
                Call Memo_Button_MouseDown("-")
            Case Keys.NumPad0, Keys.D0  '0キー
                Call Suji_Button_MouseDown("0")
            Case Keys.NumPad1, Keys.D1  '1キー
                Call Suji_Button_MouseDown("1")
            Case Keys.NumPad2, Keys.D2  '2キー
                Call Suji_Button_MouseDown("2")
            Case Keys.NumPad3, Keys.D3  '3キー
                Call Suji_Button_MouseDown("3")
            Case Keys.NumPad4, Keys.D4  '4キー
                Call Suji_Button_MouseDown("4")
            Case Keys.NumPad5, Keys.D5  '5キー
                Call Suji_Button_MouseDown("5")
            Case Keys.NumPad6, Keys.D6  '6キー
                Call Suji_Button_MouseDown("6")
            Case Keys.NumPad7, Keys.D7  '7キー
                Call Suji_Button_MouseDown("7")
            Case Keys.NumPad8, Keys.D8  '8キー
                Call Suji_Button_MouseDown("8")
            Case Keys.NumPad9, Keys.D9  '9キー
                Call Suji_Button_MouseDown("9")
            Case Keys.Add    '+キー
                Call Enzan_Button_MouseDown("+")
            Case Keys.Subtract    '-キー
                Call Enzan_Button_MouseDown("-")
            Case Keys.Divide    '/キー
                Call Enzan_Button_MouseDown("/")
            Case Keys.Multiply    '*キー
                Call Enzan_Button_MouseDown("*")
            Case Keys.Enter   'Enterキー
                Call Keisan_Button_MouseDown()
            Case Keys.Decimal   '.キー
                Call OTHER_Button_MouseDown(".")
            ' A plain C key clears everything; with Ctrl held, the C key copies instead, because
            ' the Ctrl block has already exited before this point.
            Case Keys.Escape, Keys.Delete, Keys.C 'Escキー,Deleteキー,Cキー
                Call Clear_Button_MouseDown("C")  'C
            ' Home acts as CE.
            Case Keys.Home              'Homeキー
                Call Clear_Button_MouseDown("E")    'E
            Case Keys.Back 'Backspaceキー
                Call OTHER_Button_MouseDown("B")
            Case Keys.Insert 'Insertキー
                Call OTHER_Button_MouseDown("P")
        End Select
        e.Handled = True
    End Sub
    '-------------------------------------------------------------------
    '日本円貨表示用（カンマ区切り）操作処理
    '-------------------------------------------------------------------
    Public Function orgFormat(ByVal dec As Decimal) As String

        Dim F_dec As String = ""    '小数整形用変数
        Dim Syosu() As String = {"", ""}    '仮数小数点分割用変数（初期化）

        F_dec = Format(dec, "#,##0.00000000000")           '小数点以下11桁まで取得
        Syosu = F_dec.Split(".")                    '仮数小数点分割
        Syosu(0) = Syosu(0) & "." & Syosu(1).Substring(0, cls1.Omomi.ToString().Length - 1)    '履歴あり整数(文字列)
        Return (Syosu(0).PadLeft(cls1.Hyoji_Keta + 5, " "c))
        'ディスプレイ用文字列
    End Function
    '-------------------------------------------------------------------
    '日本円貨表示用（カンマ区切り）系時操作処理(メモラインボックス)
    '-------------------------------------------------------------------
    Private Function orgFormat2(ByVal dec As Decimal) As String
        Dim F_dec As String = ""    '小数整形用変数
        Dim Syosu() As String = {"", ""}    '仮数小数点分割用変数（初期化）

        F_dec = Format(dec, "#,##0.00000000000")           '小数点以下11桁まで取得
        Syosu = F_dec.Split(".")                    '仮数小数点分割
        Syosu(0) = Syosu(0) & "." & Syosu(1).TrimEnd("0")    '履歴あり整数(文字列)
        Return (Syosu(0).PadLeft(cls1.Hyoji_Keta + 5, " "c))
        'ディスプレイ用文字列
    End Function
    '---------------------------------------------------
    '　モニターボックスクリック時の処理
    '　(クリック時入力ボックスにフォーカスを与える)
    '---------------------------------------------------
    Private Sub TextBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        ' The monitor never keeps focus, so a click on it cannot stop keys reaching TextBox2.
        TextBox2.Focus()    'ｷｰﾜﾝﾀｯﾁ用入力ボックスにフォーカスを与える
    End Sub

    Private Sub TextBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseDown
        TextBox2.Focus()    'ｷｰﾜﾝﾀｯﾁ用入力ボックスにフォーカスを与える
    End Sub

    Private Sub キーボード一覧HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles キーボード一覧HToolStripMenuItem.Click
        ' Opened without blocking, so the calculator stays usable while it is shown.
        Form3.Show()
    End Sub

    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        ' Opened modally through the form's default instance.
        Form2.ShowDialog()
    End Sub

    Private Sub BACK_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BACK_Button.MouseHover
        ' Shows the first two comma-separated parts of the button's Tag on two lines under the
        ' button; the Tag must contain at least one comma or the index (1) fails.
        Label6.Text = BACK_Button.Tag.ToString().Split(",")(0) & vbCrLf & BACK_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(BACK_Button.Location.X, BACK_Button.Location.Y + BACK_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Form1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover

    End Sub

    Private Sub BACK_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BACK_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub CE_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles CE_Button.MouseHover
        Label6.Text = CE_Button.Tag.ToString().Split(",")(0) & vbCrLf & CE_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(CE_Button.Location.X, CE_Button.Location.Y + CE_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub CE_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CE_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub C_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_Button.MouseHover
        Label6.Text = C_Button.Tag.ToString().Split(",")(0) & vbCrLf & C_Button.Tag.ToString().Split(",")(1)
        ' The fixed negative X offsets here and on the MC, MR and M- buttons place the label to
        ' the left of the button's own left edge.
        Label6.Location = New Point(C_Button.Location.X - 67, C_Button.Location.Y + C_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub C_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub MAC_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAC.MouseHover
        Label6.Text = MAC.Tag.ToString().Split(",")(0) & vbCrLf & MAC.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(MAC.Location.X, MAC.Location.Y + MAC.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub MAC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAC.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub MC_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC_Button.MouseHover
        Label6.Text = MC_Button.Tag.ToString().Split(",")(0) & vbCrLf & MC_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(MC_Button.Location.X - 33, MC_Button.Location.Y + MC_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub MC_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub MR_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MR_Button.MouseHover
        Label6.Text = MR_Button.Tag.ToString().Split(",")(0) & vbCrLf & MR_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(MR_Button.Location.X - 117, MR_Button.Location.Y + MR_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub MR_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MR_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub MTASU_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MTASU_Button.MouseHover
        Label6.Text = MTASU_Button.Tag.ToString().Split(",")(0) & vbCrLf & MTASU_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(MTASU_Button.Location.X, MTASU_Button.Location.Y + MTASU_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub MTASU_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MTASU_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub MHIKU_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MHIKU_Button.MouseHover
        Label6.Text = MHIKU_Button.Tag.ToString().Split(",")(0) & vbCrLf & MHIKU_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(MHIKU_Button.Location.X - 90, MHIKU_Button.Location.Y + MHIKU_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub MHIKU_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MHIKU_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub SIGN_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles SIGN_Button.MouseHover
        Label6.Text = SIGN_Button.Tag.ToString().Split(",")(0) & vbCrLf & SIGN_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(SIGN_Button.Location.X, SIGN_Button.Location.Y + SIGN_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub SIGN_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SIGN_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub ListBox1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.MouseHover
        ' The memory list takes its hint text from GroupBox2's Tag and puts the label near that
        ' group box's lower right corner.
        Label6.Text = GroupBox2.Tag.ToString().Split(",")(0) & vbCrLf & GroupBox2.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(GroupBox2.Location.X + GroupBox2.Width - 7, GroupBox2.Location.Y + GroupBox2.Height - 32)
        Label6.Visible = True
    End Sub

    Private Sub ListBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub EQUAL_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles EQUAL_Button.MouseHover
        Label6.Text = EQUAL_Button.Tag.ToString().Split(",")(0) & vbCrLf & EQUAL_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(EQUAL_Button.Location.X, EQUAL_Button.Location.Y + EQUAL_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub EQUAL_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles EQUAL_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub WARU_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles WARU_Button.MouseHover
        Label6.Text = WARU_Button.Tag.ToString().Split(",")(0) & vbCrLf & WARU_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(WARU_Button.Location.X, WARU_Button.Location.Y + WARU_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub WARU_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles WARU_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub KAKERU_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles KAKERU_Button.MouseHover
        Label6.Text = KAKERU_Button.Tag.ToString().Split(",")(0) & vbCrLf & KAKERU_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(KAKERU_Button.Location.X, KAKERU_Button.Location.Y + KAKERU_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub KAKERU_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles KAKERU_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub HIKU_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles HIKU_Button.MouseHover
        Label6.Text = HIKU_Button.Tag.ToString().Split(",")(0) & vbCrLf & HIKU_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(HIKU_Button.Location.X, HIKU_Button.Location.Y + HIKU_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub HIKU_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles HIKU_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub TASU_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TASU_Button.MouseHover
        Label6.Text = TASU_Button.Tag.ToString().Split(",")(0) & vbCrLf & TASU_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(TASU_Button.Location.X, TASU_Button.Location.Y + TASU_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub TASU_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TASU_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub TEN_Button_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TEN_Button.MouseHover
        Label6.Text = TEN_Button.Tag.ToString().Split(",")(0) & vbCrLf & TEN_Button.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(TEN_Button.Location.X, TEN_Button.Location.Y + TEN_Button.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub TEN_Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TEN_Button.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button0_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button0.MouseHover
        Label6.Text = Button0.Tag.ToString().Split(",")(0) & vbCrLf & Button0.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button0.Location.X, Button0.Location.Y + Button0.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button0_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button0.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseHover
        Label6.Text = Button1.Tag.ToString().Split(",")(0) & vbCrLf & Button1.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button1.Location.X, Button1.Location.Y + Button1.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseHover
        Label6.Text = Button2.Tag.ToString().Split(",")(0) & vbCrLf & Button2.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button2.Location.X, Button2.Location.Y + Button2.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.MouseHover
        Label6.Text = Button3.Tag.ToString().Split(",")(0) & vbCrLf & Button3.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button3.Location.X, Button3.Location.Y + Button3.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.MouseHover
        Label6.Text = Button4.Tag.ToString().Split(",")(0) & vbCrLf & Button4.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button4.Location.X, Button4.Location.Y + Button4.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.MouseHover
        Label6.Text = Button5.Tag.ToString().Split(",")(0) & vbCrLf & Button5.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button5.Location.X, Button5.Location.Y + Button5.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.MouseHover
        Label6.Text = Button6.Tag.ToString().Split(",")(0) & vbCrLf & Button6.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button6.Location.X, Button6.Location.Y + Button6.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.MouseHover
        Label6.Text = Button7.Tag.ToString().Split(",")(0) & vbCrLf & Button7.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button7.Location.X, Button7.Location.Y + Button7.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button8_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.MouseHover
        Label6.Text = Button8.Tag.ToString().Split(",")(0) & vbCrLf & Button8.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button8.Location.X, Button8.Location.Y + Button8.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub Button9_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.MouseHover
        Label6.Text = Button9.Tag.ToString().Split(",")(0) & vbCrLf & Button9.Tag.ToString().Split(",")(1)
        Label6.Location = New Point(Button9.Location.X, Button9.Location.Y + Button9.Size.Height)
        Label6.Visible = True
    End Sub

    Private Sub Button9_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.MouseLeave
        Label6.Visible = False
    End Sub

    Private Sub btn_Copy_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Copy.MouseHover
        ' Hovering over the clipboard buttons already hands focus back to the entry box.
        TextBox2.Focus()
    End Sub

    Private Sub btn_Copy_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_Copy.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call CopyAndPaste("Copy")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub

    Private Sub btn_Paste_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Paste.MouseHover
        TextBox2.Focus()
    End Sub

    Private Sub btn_Paste_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn_Paste.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Call CopyAndPaste("Paste")
        End If
        Call btn_Sleep()
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Form1_Load runs this once: it puts a new CalcEngine into cls1 and fills the memory list with
    ''' one entry per slot, which M+, M- and MC then write into by index.
    ''' </summary>
    Public Sub RefreshReg()
        Dim DESError As Integer
        cls1 = New CalcEngine
        ListBox1.Items.Clear()                          '表示クリア
        For DESError = 0 To 1                           'DES結果を検索
            ListBox1.Items.Add(Me.orgFormat(cls1.Memo(DESError)))       '表示
        Next DESError
        ' Selecting the entry at cls1.Index starts the list highlight on the same slot that the
        ' memory keys use.
        ListBox1.SelectedIndex = cls1.Index             '初期選択
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        'ヘルプファイルの表示
        Dim hwnd As New Control()
        ' Help.chm is looked up only in the program's own folder, and a missing file shows a
        ' message instead of raising an error.
        Dim filePath As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help.chm")
        If System.IO.File.Exists(filePath) Then
            System.Windows.Forms.Help.ShowHelp(hwnd, filePath)
        Else
            MsgBox("ヘルプファイルが見つかりません。ヘルプファイルは当プログラムと同じ場所に配置してください。", MsgBoxStyle.Critical, Title:="警告")
            Exit Sub
        End If
    End Sub
    '-------------------------------------------------------------------
    '　クリップボードコピー＆ペースト
    '　
    '-------------------------------------------------------------------
    Private Sub CopyAndPaste(ByVal strButton As String)
        Select Case strButton
            Case "Copy"
                ' Copies the monitor text as displayed, with commas and a trailing point, or the
                ' overflow text when an error is showing.
                Clipboard.SetText(TextBox1.Text.Trim())
            Case "Paste"
                If cls1.Err Then Exit Sub   '計算結果がエラーの場合は何もしない
                Dim Housu As Decimal            '仮数部分の絶対値

                Try
                    ' Decimal.Parse with its default number style accepts the thousands separators
                    ' and sign that Copy produces. Any text that does not parse goes to the Catch
                    ' before Hyoji is assigned, so the entry is left unchanged.
                    cls1.Hyoji = Decimal.Parse(Clipboard.GetText.Trim)    'モニター表示用
                    Dim disp As String = ""
                    ' Rounds to the display width exactly as MR does; for example, if Hyoji_Keta
                    ' were 12, pasting 3.25 gives FixLength 11 and then "3.250000000000".
                    Dim FixLengthPaste As Integer = CStr(Fix(Math.Abs(cls1.Hyoji))).Length
                    FixLengthPaste = cls1.Hyoji_Keta - FixLengthPaste
                    Dim FormatStr As String = "0."
                    For i As Integer = 0 To FixLengthPaste
                        FormatStr = FormatStr & "0"
                    Next i
                    Dim divisor As Decimal = 10 ^ FixLengthPaste
                    If cls1.Hyoji > 0 Then
                        disp = Format(Math.Ceiling(cls1.Hyoji * divisor) / divisor, FormatStr)
                    Else
                        disp = Format(Math.Floor(cls1.Hyoji * divisor) / divisor, FormatStr)
                    End If

                    Dim dispv() As String = disp.Split(".")
                    ' Here Hyoji already holds the pasted value, and only its integer digits are
                    ' tested; a value that is too long shows overflow and sets Err, which locks
                    ' input until C or CE.
                    Housu = System.Math.Abs(Decimal.Parse(dispv(0)))
                    'ｵｰﾊﾞｰﾌﾛｰの場合
                    If Housu.ToString().Length > cls1.Hyoji_Keta Then   '仮数桁数
                        TextBox1.Text = "ｵｰﾊﾞｰﾌﾛｰ"
                        TextBox1.ForeColor = Color.Black
                        cls1.Back = False
                        cls1.Err = True
                        Exit Sub
                    End If

                    ' Derives Omomi from the trimmed decimals in the same way as MR, so 3.25 gives
                    ' Omomi 100.
                    dispv(1) = dispv(1).TrimEnd("0")
                    Dim DecLength As Integer = dispv(1).Length
                    If cls1.Hyoji = 0 Then
                        cls1.Omomi = 1
                    ElseIf cls1.Hyoji < 10 Or DecLength < 11 Then
                        cls1.Omomi = 10 ^ dispv(1).Length
                    Else
                        cls1.Omomi = 10 ^ dispv(1).Length - 1
                    End If
                    ' Unlike MR, the monitor uses orgFormat, so the decimals shown follow the
                    ' Omomi just computed.
                    TextBox1.Text = Me.orgFormat(cls1.Hyoji)
                    TextBox1.ForeColor = Color.Black
                    cls1.Back = True
                    cls1.Syoki = True
                    cls1.Enzansi = False
                Catch ex As Exception
                    MsgBox("貼付できる値は数値のみです。文字は貼り付けできません。", MsgBoxStyle.Exclamation, Title:="警告メッセージ")
                End Try

            Case Else
        End Select
    End Sub

    'ボタン連打対策
    Private Sub btn_Sleep()
        For i As Integer = 0 To 10
            Thread.Sleep(10)
            My.Application.DoEvents()

        Next
    End Sub
End Class
