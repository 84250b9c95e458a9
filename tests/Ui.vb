Imports System.Reflection
Imports System.Threading

' 画面は一つの UI スレッドで動くので、テストは一つずつ実行する
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' 利用者の代わりに画面を操作するヘルパー。画面は専用の UI スレッドで動き、テストはボタンに
''' 本物のマウス入力（メッセージ）を送って押し、画面が答えるのを待つ。表示されたメッセージボックスと
''' ファイル保存ダイアログには UI スレッドのタイマーが答える。
''' </summary>
Public Module Ui

    ''' <summary>
    ''' A hidden form created on the UI thread. Every call into that thread goes through its
    ''' BeginInvoke. It stays Nothing until Start_Host runs, and it is reused by every later test.
    ''' </summary>
    Private _host As Control
    ''' <summary>
    ''' Answers waiting to be used, one per message box in arrival order. Like the two lists below,
    ''' it is only touched on the UI thread, where the timer also reads it.
    ''' </summary>
    Private ReadOnly _answers As New Queue(Of DialogResult)
    Private ReadOnly _messages As New List(Of String)
    Private ReadOnly _errors As New List(Of Exception)
    ''' <summary>次のファイル保存ダイアログで選ぶファイル</summary>
    Public SaveFileName As String = ""

    ''' <summary>テストの本体を実行する。終わったら開いた画面を閉じる。</summary>
    Public Sub Run(ByVal body As Action)
        If _host Is Nothing Then Start_Host()
        ' Clears the lists on the UI thread, because the dialog timer may be writing to them at
        ' the same moment.
        [Do](Sub()
                 _messages.Clear()
                 _answers.Clear()
                 _errors.Clear()
             End Sub)
        Try
            body()
            ' 画面の処理で捕まえられなかった例外はテストの失敗にする
            Dim errors = [Do](Function() _errors.ToList)
            ' Only the first recorded exception becomes the inner exception. The rest are not
            ' reported.
            If errors.Count > 0 Then Throw New Exception("画面で例外が発生しました", errors(0))
        Finally
            ' Runs even when the body fails, so leftover windows do not leak into the next test.
            [Do](Sub()
                     ' メニューを閉じるとアプリケーションが終わるので、メニューは隠すだけにする
                     For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                         If TypeOf f Is frmMenu Then
                             f.Hide()
                         ElseIf f IsNot _host Then
                             ' The host form is skipped, because disposing it would cut off every
                             ' later Do call.
                             f.Dispose()
                         End If
                     Next
                 End Sub)
        End Try
    End Sub

    ''' <summary>メニューを開く（プログラムの開始と同じ画面）</summary>
    Public Function Start_Menu() As frmMenu
        Return [Do](Function()
                        Dim menu As New frmMenu
                        menu.Show()
                        Return menu
                    End Function)
    End Function

    ''' <summary>UI スレッドで実行する</summary>
    Public Sub [Do](ByVal action As Action)
        ' Wraps the action in a function that returns True, so both overloads share one waiting
        ' path.
        [Do](Function()
                 action()
                 Return True
             End Function)
    End Sub

    Public Function [Do](Of T)(ByVal func As Func(Of T)) As T
        ' Queues the call on the UI thread and blocks for up to 60 seconds. A UI thread that is
        ' stuck in a modal loop nobody answers turns into a TimeoutException here, so the test
        ' does not hang.
        Dim r = _host.BeginInvoke(func)
        If Not r.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("UI スレッドが応答しません")
        Return CType(_host.EndInvoke(r), T)
    End Function

    ''' <summary>UI スレッドで実行し、終わるのを待たない（モーダルの画面を開く操作に使う）</summary>
    Public Sub Start(ByVal action As Action)
        ' Does not wait for the call, so a ShowDialog call returns control to the test while the
        ' timer answers the dialog.
        _host.BeginInvoke(action)
    End Sub

    ''' <summary>次に表示されるメッセージボックスへの答え（無ければ Yes / OK）</summary>
    Public Sub Answer(ByVal ParamArray results As DialogResult())
        [Do](Sub()
                 For Each r In results
                     _answers.Enqueue(r)
                 Next
             End Sub)
    End Sub

    ''' <summary>これまでに表示されたメッセージボックスの本文</summary>
    Public Function Messages() As List(Of String)
        Return [Do](Function() _messages.ToList)
    End Function

    ''' <summary>ボタンを押す（マウスの押下と解放を送る。画面の処理は待たない）</summary>
    Public Sub Click(ByVal target As Control)
        ' Reads the size on the UI thread and aims at the centre. For example, a 75×23 button is
        ' clicked at (37, 11).
        Dim w = [Do](Function() target.Width \ 2)
        Dim h = [Do](Function() target.Height \ 2)
        ' wParam 1 marks the left button as held during the press. The release sends 0.
        Post(target, &H201, 1, w, h)     ' WM_LBUTTONDOWN
        Post(target, &H202, 0, w, h)     ' WM_LBUTTONUP
    End Sub

    ''' <summary>関連契約の一覧（GcMultiRow の代替）で、行のボタンのセルを押す</summary>
    Public Sub ClickCell(ByVal target As GrapeCity.Win.MultiRow.GcMultiRow, ByVal row As Integer, ByVal cellName As String)
        ' Expects the grid's first child control to be the DataGridView that draws the rows.
        Dim grid = [Do](Function() CType(target.Controls(0), DataGridView))
        Dim pos = [Do](Function() grid.GetCellDisplayRectangle(grid.Columns(cellName).Index, row, False))
        Post(grid, &H201, 1, pos.X + pos.Width \ 2, pos.Y + pos.Height \ 2)
        Post(grid, &H202, 0, pos.X + pos.Width \ 2, pos.Y + pos.Height \ 2)
    End Sub

    ''' <summary>一覧の最初の項目をダブルクリックする（Mono の ListView は項目を描く内部のコントロールへ送る）</summary>
    Public Sub DoubleClick(ByVal target As ListView)
        Dim inner As Control = [Do](Function() CType(Field(target, "item_control"), Control))
        ' Row 0 is used, so the list must contain at least one item.
        Dim pos = [Do](Function() target.Items(0).Bounds.Location)
        For Each msg In {&H201, &H202, &H203, &H202}     ' 押下、解放、ダブルクリック、解放
            ' Clicks 5 pixels inside the item's top-left corner. The button-held flag is set on
            ' every message except the releases.
            Post(inner, msg, If(msg = &H202, 0, 1), pos.X + 5, pos.Y + 5)
        Next
    End Sub

    Private Sub Post(ByVal target As Control, ByVal msg As Integer, ByVal wParam As Integer, ByVal x As Integer, ByVal y As Integer)
        [Do](Sub()
                 ' Finds the non-public XplatUI.PostMessage by its exact signature. Its second
                 ' parameter is the internal Msg enum type.
                 Dim post = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("PostMessage", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {GetType(IntPtr), GetType(Form).Assembly.GetType("System.Windows.Forms.Msg"), GetType(IntPtr), GetType(IntPtr)}, Nothing)
                 ' Packs the point into lParam with y in the high 16 bits and x in the low bits.
                 ' For example, (37, 11) becomes 11×65536+37 = 720933.
                 post.Invoke(Nothing, New Object() {target.Handle, [Enum].ToObject(post.GetParameters()(1).ParameterType, msg), New IntPtr(wParam), New IntPtr(y << 16 Or x)})
             End Sub)
    End Sub

    ''' <summary>型 T の画面が表示されるのを待つ</summary>
    Public Function WaitFor(Of T As Form)() As T
        Dim found As T = Nothing
        WaitUntil(Function()
                      ' Takes the last visible form of that type, so a newly opened screen wins
                      ' over an older one of the same type.
                      found = Application.OpenForms.OfType(Of T).LastOrDefault(Function(f) f.Visible)
                      Return found IsNot Nothing
                  End Function, GetType(T).Name & " が表示されません")
        Return found
    End Function

    ''' <summary>条件が成り立つのを待つ（条件は UI スレッドで調べる）</summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal what As String = "条件が成り立ちません")
        ' Polls every 50 ms for up to 30 seconds. The timeout text lists the open form types and
        ' the messages seen so far, to show where the test got stuck.
        Dim limit = Date.Now.AddSeconds(30)
        Do Until [Do](condition)
            If Date.Now > limit Then
                Throw New TimeoutException(what & ": " & [Do](Function() String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType.Name))) & " / " & String.Join(" | ", Messages))
            End If
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>メッセージボックスが n 個表示されるまで待ち、最後の本文を返す</summary>
    Public Function WaitMessage(ByVal count As Integer) As String
        ' count is 1-based. For example, WaitMessage(2) waits for a second box and returns its
        ' text, even if more have appeared since.
        WaitUntil(Function() _messages.Count >= count, "メッセージが表示されません")
        Return Messages()(count - 1)
    End Function

    ''' <summary>その本文のメッセージボックスが表示されるまで待つ</summary>
    Public Sub WaitMessage(ByVal text As String)
        WaitUntil(Function() _messages.Contains(text), "「" & text & "」が表示されません")
    End Sub

    Private Sub Start_Host()
        ' Makes Start_Host block until _host exists, so the first Do call cannot find it Nothing.
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                ' Mono は捕まえられなかった例外でアプリケーションを終えるので、記録してテストで報告する。
                                ' ただし、破棄した画面を Mono が参照し続けて起きるメニューの例外（Mono の不具合）は除く
                                AddHandler Application.ThreadException, Sub(o, ev)
                                                                            ' Matches both the exception type and the stack
                                                                            ' text, so any other ObjectDisposedException is
                                                                            ' still reported.
                                                                            If TypeOf ev.Exception Is ObjectDisposedException AndAlso ev.Exception.StackTrace.Contains("ToolStripDropDown.OnHandleCreated") Then Return
                                                                            _errors.Add(ev.Exception)
                                                                        End Sub
                                _host = New Form With {.ShowInTaskbar = False}
                                ' Reading Handle creates the window handle now, which BeginInvoke
                                ' calls from the test thread need.
                                Dim h = _host.Handle
                                ' This Windows Forms timer ticks on the UI thread, so
                                ' Answer_Dialogs can touch forms and the lists directly, every 100
                                ' ms.
                                Dim timer As New Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, AddressOf Answer_Dialogs
                                timer.Start()
                                ready.Set()
                                ' Runs a message loop with no main form, so it keeps going after
                                ' windows close. As a background thread, it does not keep the test
                                ' process alive.
                                Application.Run()
                            End Sub)
        ' Dialogs and the clipboard need a single-threaded apartment.
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub Answer_Dialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Visible Then Continue For
            Dim typeName As String = f.GetType.FullName
            If typeName.EndsWith("MessageBoxForm") Then
                ' Mono のメッセージボックス：本文を記録し、ボタン（Yes/OK が先頭、No が 2 番目）を押す
                _messages.Add(CStr(Field(f, "msgbox_text")))
                ' When no answer is queued, the default is Yes.
                Dim result As DialogResult = If(_answers.Count > 0, _answers.Dequeue, DialogResult.Yes)
                ' Only No presses the second button. Any other queued result, such as Cancel,
                ' presses the first one.
                CType(Field(f, "buttons"), Button())(If(result = DialogResult.No, 1, 0)).PerformClick()
            ElseIf typeName.EndsWith("DialogForm") Then
                ' Mono のファイルダイアログ：ファイル名を入れて保存ボタンを押す
                Dim dialog As Object = Field(f, "owner")
                CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = SaveFileName
                CType(Field(dialog, "openSaveButton"), Button).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks up the base types, because a private field declared in a base class is not found by
    ''' GetField on the derived type. Returns Nothing when no class in the chain has the field.
    ''' </summary>
    Private Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim t As Type = target.GetType
        Do While t IsNot Nothing
            Dim fi = t.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
            If fi IsNot Nothing Then Return fi.GetValue(target)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

End Module
