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
    ''' On each modal window that comes up, clicks the button with the next caption (or, in a file
    ''' dialog, types the next path and presses its open or save button).
    ''' </summary>
    Friend Sub Answer(ParamArray captions() As String)
        For Each c In captions
            answers.Enqueue(c)
        Next
        clicker.Start()
    End Sub

    Private Sub clicker_Tick(sender As Object, e As EventArgs) Handles clicker.Tick
        If answers.Count = 0 Then clicker.Stop() : Return
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).Reverse()
            Dim buttons = Controls(f).OfType(Of Button)().Where(Function(b) b.Visible).ToList()
            Dim path = answers.Peek()
            If path.Contains("/") Then
                Dim box = Controls(f).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.Visible AndAlso c.Enabled)
                Dim go = buttons.FirstOrDefault(Function(b) b.Text.Contains("Save") OrElse b.Text.Contains("Open"))
                If box Is Nothing OrElse go Is Nothing Then Continue For
                box.Text = path
                answers.Dequeue()
                go.PerformClick()
                Return
            End If
            Dim hit = buttons.FirstOrDefault(Function(b) b.Text = path)
            If hit IsNot Nothing Then
                answers.Dequeue()
                hit.PerformClick()
                Return
            End If
        Next
    End Sub

    Friend Function Controls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Controls(x)))
    End Function

    ''' <summary>
    ''' Shows a new main window, fills in the cell counts and presses 開始 (or another button of the
    ''' main window), runs body in the editor that opens, then closes the editor.
    ''' </summary>
    Friend Function InEditor(body As Action(Of Frmdtl), Optional yoko As String = "3", Optional tate As String = "4",
                             Optional oku As String = "2", Optional yokoKara As Boolean = False,
                             Optional press As Func(Of FormTop, Button) = Nothing) As FormTop
        LoadData()
        Dim top As New FormTop
        top.Show()
        top.TextYokoSu.Text = yoko
        top.TextTateSu.Text = tate
        top.TextOkuSu.Text = oku
        top.RadSyoko.Checked = yokoKara
        Dim err As ExceptionDispatchInfo = Nothing
        Dim opener As New Timer With {.Interval = 50}
        AddHandler opener.Tick,
            Sub()
                Dim ed = Application.OpenForms.OfType(Of Frmdtl)().FirstOrDefault(Function(f) f.Visible)
                If ed Is Nothing Then Return
                opener.Stop()
                Try
                    body(ed)
                Catch ex As Exception
                    err = ExceptionDispatchInfo.Capture(ex)
                End Try
                ed.Close()
            End Sub
        opener.Start()
        If press Is Nothing Then top.ButStart.PerformClick() Else press(top).PerformClick()
        opener.Dispose()
        answers.Clear()
        If err IsNot Nothing Then err.Throw()
        Return top
    End Function

    ''' <summary>
    ''' Clicks, in the editor's drawing, the middle of the cell that LinkG(i) stands for.
    ''' </summary>
    Friend Sub Click(ed As Frmdtl, i As Integer)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim r = DirectCast(GetType(Frmdtl).GetField("kukeiDG", flags).GetValue(ed), Rectangle())(i)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        GetType(Frmdtl).GetMethod("PictureBox1_Click", flags).Invoke(ed, {ed.PictureBox1, e})
    End Sub

    ''' <summary>
    ''' The first LinkG index with this view, face, row and cell.
    ''' </summary>
    Friend Function Link(gamen As Integer, men As Integer, retu As Integer, cell As Integer) As Integer
        Return Array.FindIndex(LinkG, Function(l) l.GamenBetu = gamen AndAlso l.menBango = men AndAlso l.retuBango = retu AndAlso l.cellBango = cell)
    End Function
End Module
