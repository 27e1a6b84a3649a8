Imports System.Runtime.ExceptionServices
Imports CallaRix

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own windows from a test: the shipped data, the editor that FormTop opens
''' and the answers to the modal windows that come up on the way.
''' </summary>
Friend Module Ui
    Friend ReadOnly Src As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src")) & "/"
    Friend ReadOnly Work As String = Path.Combine(Path.GetTempPath(), "callarix-tests") & "/"
    Friend Const Hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>
    ''' Loads kude.def and the price file it names, as Sub Main does.
    ''' </summary>
    Friend Sub LoadData()
        Directory.CreateDirectory(Work)
        fileDefG = Src & "kude.def"
        subLoadDefs(fileDefG)
        subLoadTanka(Src & defsGL.tankaFL)
    End Sub

    Private ReadOnly answers As New Queue(Of String)
    Private WithEvents clicker As New Timer With {.Interval = 50}

    ''' <summary>
    ''' On each modal window that comes up, clicks the button with the next caption, or closes the
    ''' window with that title or type name (in a file dialog, types the next path, which holds a
    ''' "/", and presses its open or save button).
    ''' </summary>
    Friend Sub Answer(ParamArray captions() As String)
        For Each c In captions
            answers.Enqueue(c)
        Next
        clicker.Start()
    End Sub

    ''' <summary>
    ''' How many of the given answers no window has taken yet.
    ''' </summary>
    Friend ReadOnly Property Unanswered As Integer
        Get
            Return answers.Count
        End Get
    End Property

    Private fileDialog As Form
    Private fileDialogSeen As Integer

    Private Sub clicker_Tick(sender As Object, e As EventArgs) Handles clicker.Tick
        If answers.Count = 0 Then clicker.Stop() : Return
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).Reverse()
            Dim buttons = Controls(f).OfType(Of Button)().Where(Function(b) b.Visible).ToList()
            Dim path = answers.Peek()
            If path.Contains("/") Then
                Dim box = Controls(f).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                Dim go = buttons.FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
                If box Is Nothing OrElse go Is Nothing Then Continue For
                ' Mono's file dialog deadlocks when it closes while it still draws the folder's
                ' pictures, so it is given half a second first.
                If f IsNot fileDialog Then fileDialog = f : fileDialogSeen = Environment.TickCount
                If Environment.TickCount - fileDialogSeen < 500 Then Return
                box.Text = path
                answers.Dequeue()
                fileDialog = Nothing
                go.PerformClick()
                Return
            End If
            Dim hit = buttons.FirstOrDefault(Function(b) b.Text = path)
            If hit IsNot Nothing Then
                answers.Dequeue()
                hit.PerformClick()
                Return
            ElseIf f.Text = path OrElse f.GetType().Name = path Then
                answers.Dequeue()
                f.Close()
                Return
            End If
        Next
    End Sub

    Friend Function Controls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Controls(x)))
    End Function

    ''' <summary>
    ''' The button of a window with this caption.
    ''' </summary>
    Friend Function Button(f As Form, caption As String) As Button
        Return Controls(f).OfType(Of Button)().First(Function(b) b.Text = caption)
    End Function

    ''' <summary>
    ''' Shows a new main window, fills in the cell counts 3 / 4 / 2 (and what setup sets) and presses
    ''' 開始 (or the button press picks), runs body in the editor that opens, then closes it.
    ''' </summary>
    Friend Function InEditor(body As Action(Of Frmdtl), Optional setup As Action(Of FormTop) = Nothing,
                             Optional press As Func(Of FormTop, Button) = Nothing) As FormTop
        LoadData()
        Dim top As New FormTop
        top.Show()
        top.TextYokoSu.Text = "3"
        top.TextTateSu.Text = "4"
        top.TextOkuSu.Text = "2"
        If setup IsNot Nothing Then setup(top)
        Dim ed = EditorOf(top)
        Dim err As ExceptionDispatchInfo = Nothing
        Dim opener As New Timer With {.Interval = 50}
        AddHandler opener.Tick,
            Sub()
                opener.Stop()
                Try
                    body(ed)
                Catch ex As Exception
                    err = ExceptionDispatchInfo.Capture(ex)
                End Try
                ed.Close()
            End Sub
        ' Shown comes once the editor's Load, which may read a design, has finished.
        AddHandler ed.Shown, Sub() opener.Start()
        If press Is Nothing Then top.ButStart.PerformClick() Else press(top).PerformClick()
        opener.Dispose()
        answers.Clear()
        If err IsNot Nothing Then err.Throw()
        Return top
    End Function

    ''' <summary>
    ''' The editor that this main window opens with 開始 and 読み出し.
    ''' </summary>
    Friend Function EditorOf(top As FormTop) As Frmdtl
        Return DirectCast(GetType(FormTop).GetField("ftop", Hidden).GetValue(top), Frmdtl)
    End Function

    ''' <summary>
    ''' Presses a key in the editor (its KeyUp handler).
    ''' </summary>
    Friend Sub Key(ed As Frmdtl, k As Keys)
        GetType(Frmdtl).GetMethod("Frmdtl_KeyUp", Hidden).Invoke(ed, {ed, New KeyEventArgs(k)})
    End Sub

    ''' <summary>
    ''' Sends a left-button mouse event to one of the editor's drawing handlers.
    ''' </summary>
    Friend Sub Mouse(ed As Frmdtl, handler As String, x As Integer, y As Integer)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        GetType(Frmdtl).GetMethod(handler, Hidden).Invoke(ed, {ed.PictureBox1, e})
    End Sub

    ''' <summary>
    ''' Clicks, in the editor's drawing, the middle of the cell that LinkG(i) stands for.
    ''' </summary>
    Friend Sub Click(ed As Frmdtl, i As Integer)
        Dim r = Drawn(ed, i)
        Mouse(ed, "PictureBox1_Click", r.X + r.Width \ 2, r.Y + r.Height \ 2)
    End Sub

    ''' <summary>
    ''' Where the editor's drawing shows the cell that LinkG(i) stands for.
    ''' </summary>
    Friend Function Drawn(ed As Frmdtl, i As Integer) As Rectangle
        Return DirectCast(GetType(Frmdtl).GetField("kukeiDG", Hidden).GetValue(ed), Rectangle())(i)
    End Function

    ''' <summary>
    ''' The first LinkG index with this view, face, row and cell.
    ''' </summary>
    Friend Function Link(gamen As Integer, men As Integer, retu As Integer, cell As Integer) As Integer
        Return Array.FindIndex(LinkG, Function(l) l.GamenBetu = gamen AndAlso l.menBango = men AndAlso l.retuBango = retu AndAlso l.cellBango = cell)
    End Function

    ''' <summary>
    ''' The pattern of one row of the design, e.g. "122223".
    ''' </summary>
    Friend Function Row(men As Integer, retu As Integer) As String
        Return New String(mapGL(men).retu(retu).narabiIDA)
    End Function
End Module

''' <summary>
''' Closes, after each test, the windows it left open, so that none is left to the finalizer.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub
End Class
