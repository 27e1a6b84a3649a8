' Declares part of a Windows Forms dialog: the designer-managed controls, a set of private state
' fields (selection rectangles, drawing helpers, colors, mode flags, paths), a constructor and a
' Dispose override. The constructor runs InitializeComponent, which builds the controls these
' WithEvents fields hold, so no control field is usable before it returns. Dispose releases the
' designer's component container only during an explicit dispose and then always hands off to the
' base Form.
Partial Public Class Frmdtl
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to each control's events, and Friend
    ''' exposes the controls to other code in the same assembly.
    ''' </summary>
    Friend WithEvents ChkGenten As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextHPitch and TextVPitch are ComboBox controls despite the Text prefix, so they carry a
    ''' selected item and list rather than only free text.
    ''' </summary>
    Friend WithEvents TextHPitch As System.Windows.Forms.ComboBox
    Friend WithEvents TextVPitch As System.Windows.Forms.ComboBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextIdoX As System.Windows.Forms.TextBox
    Friend WithEvents TextIdoY As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

    ''' <summary>
    ''' Per its comment, this flag is used to raise a radio button click.
    ''' </summary>
    Dim bolRadChg As Boolean                                         ' radiobutton click発生用

    ''' <summary>
    ''' The DataTable named "DataTable1" is created by the field initializer, so it already exists
    ''' before the constructor body runs.
    ''' </summary>
    Dim dt1 As New DataTable("DataTable1")
    Dim currCol As System.Drawing.Color
    Friend bolOwDraw As Boolean                                          'bolOwDraw = ownerdraw true、false
    Dim onColor As Color
    Dim offColor As Color
    Dim genGL As Point                                                  'ゲンテンのマップ位置
    Dim draw3d As DrawSetM                                              '上部表示用DrawsetM
    Dim D3plot As pictSet                                               ''3d表示用
    ''' <summary>
    ''' Starts False. Its comment says it marks data as already loaded into the DataTable.
    ''' </summary>
    Dim loadDone As Boolean = False                                     'DataTableにLOAD済み　
    Dim f1st As Boolean                                                 '初回起動

    Dim SelRectG As Rectangle                                           '選択範囲
    Dim kukeiDG As Rectangle()                                          'btnの矩形エリア
    Dim selectNumG As Integer                                           'SELECT btn番号 

    Dim drawd As DrawSetM                                               'COPY OR MOVE ターゲットクラス

    Dim selRetu As Module1.retuM                                        '単列選択　　重複をさける
    Dim retuOneG As Module1.retuM                                       '複数列選択　最大5列　配列
    Dim commandG As Integer                                             '画面操作モード　ADD REP  DEL  
    ''' <summary>
    ''' MretuG(5) declares six strings, indexes 0 through 5.
    ''' </summary>
    Dim MretuG(5) As String                                             'table header用文字
    Dim sunpoTi() As DrawSetM                                           '選択エリア指標用for pane3d     
    Dim onePPGL As Module1.mapM                                         '複数列選択のマップに対する位置情報

    Dim bolHukusuG As Boolean                                           'espで動作する複数選択のelflag 

    Dim modoCHR As String
    ''' <summary>
    ''' The initializer copies the value of fFolderGL at construction, so later reassigning
    ''' fFolderGL does not change this field.
    ''' </summary>
    Dim savePathG As String = fFolderGL                                       ''kansyo fileのpath

    Dim MemPoint As Point                                               ' one click mouse wheel
    Dim fflow As FoFlow                                                 ' mouse wheel frm flow
    ''' <summary>
    ''' Defaults to 0. Being Friend, it can be set by other code in the assembly before the form is
    ''' shown.
    ''' </summary>
    Friend openmodeG As Integer = 0                                     ' modalでなくmodelessでモード
    Dim aida1G As Integer                                               ' 間引いた列１番号
    Dim aida2G As Integer                                               ' 間引いた列２番号
    Dim eMemX As Integer
    Dim eMemY As Integer

    ''' <summary>
    ''' DrawMoji(20) declares 21 elements, indexes 0 through 20.
    ''' </summary>
    Dim DrawMoji(20) As String                                          '約物　⑩まで　20個

    Dim strUesa As String
    Dim strSitasa As String
    Dim strKansyo As String

    Dim FGrd As FGrid
    Dim frmo As FrmDLG
    Dim frmg As FGrid
    Friend WithEvents ChkIdo As System.Windows.Forms.CheckBox      'dataloadtimeのchk移動
    Friend WithEvents ButNobiS As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextNoB As System.Windows.Forms.TextBox
    Friend WithEvents ComBShi As System.Windows.Forms.ComboBox
    Friend WithEvents ComBSyu As System.Windows.Forms.ComboBox
    Friend WithEvents ButSaibyoga As System.Windows.Forms.Button
    Friend WithEvents ButGenjo As System.Windows.Forms.Button
    Friend WithEvents TextMapGL As System.Windows.Forms.TextBox
    Friend WithEvents GBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ButRecost As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CombPitch As System.Windows.Forms.ComboBox
    Friend WithEvents CombNobi As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CombGaku As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' InitializeComponent must stay first so the controls exist before any further setup touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False on the finalizer path, where managed objects must not be touched, and
        ' components can be Nothing if the designer added no components, hence both checks.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not components existed, so the base Form still releases its window
        ' handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

End Class
