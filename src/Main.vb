Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Form宣言と関数"

    ''' <summary>
    ''' Like m_sizeH, this is a Private Integer, because Dim at class level is Private. It starts at
    ''' 0, so any member of the partial class Main that reads it before assignment sees a zero size.
    ''' </summary>
    Dim m_sizeW As Integer
    Dim m_sizeH As Integer

    ''' <summary>
    ''' Holds a GDI+ InterpolationMode, which a Graphics object uses to choose how pixels are
    ''' resampled when an image is drawn at a different size. While unassigned it holds the enum's
    ''' zero value, InterpolationMode.Default.
    ''' </summary>
    Dim m_Hokan As Drawing2D.InterpolationMode
    Dim m_Gashitu As Integer

    ''' <summary>
    ''' Like every String field in Main, this starts as Nothing. Calling an instance member such as
    ''' Length on it before assignment throws NullReferenceException.
    ''' </summary>
    Dim m_Fuka As String
    Dim m_Fuka2 As String

    Dim FNE As String
    Dim Dirr As String
    Dim htmlfile As String
    Dim moji As String

    ''' <summary>
    ''' Declared without bounds, so this array and files1 through files6 are Nothing until an array
    ''' is assigned. Reading Length or indexing before that throws NullReferenceException, and
    ''' assigning a new array replaces the reference instead of appending to it.
    ''' </summary>
    Dim files() As String
    Dim files1() As String
    Dim files2() As String

    Dim files3() As String
    Dim files4() As String

    Dim files5() As String

    Dim files6() As String

    ''' <summary>
    ''' First of a numbered series, reg1 through reg58, of separate String fields, matched by the r1
    ''' through r58 series declared further down. Each field is read and written by its own name,
    ''' not by an index.
    ''' </summary>
    Dim reg1 As String

    ''' <summary>
    ''' Starts at 0, which is also the index of the first item in a list, so a zero here does not
    ''' show whether an index was ever stored. ListBox.SelectedIndex reports -1 when nothing is
    ''' selected.
    ''' </summary>
    Dim listIndex As Integer
    Dim m_DD As String
    Dim m_Dir As String
    Dim m_MotoDir As String
#End Region

#Region "Form デザイナーサポートのための変数"
    Dim reg2 As String
    Dim reg3 As String
    Dim reg4 As String
    Dim reg5 As String
    Dim reg6 As String
    Dim reg7 As String
    Dim reg8 As String
    Dim reg9 As String
    Dim reg10 As String
    Dim reg11 As String
    Dim reg12 As String
    Dim reg13 As String
    Dim reg14 As String
    Dim reg15 As String
    Dim reg16 As String
    Dim reg17 As String
    Dim reg18 As String
    Dim reg19 As String
    Dim reg20 As String
    Dim reg21 As String
    Dim reg22 As String
    Dim reg23 As String
    Dim reg24 As String
    Dim reg25 As String
    Dim reg26 As String
    Dim reg27 As String
    Dim reg28 As String
    Dim reg29 As String
    Dim reg30 As String
    Dim reg31 As String
    Dim reg32 As String
    Dim reg33 As String
    Dim reg34 As String
    Dim reg35 As String
    Dim reg36 As String
    Dim reg37 As String
    Dim reg38 As String
    Dim reg39 As String
    Dim reg40 As String
    Dim reg41 As String
    Dim reg42 As String
    Dim reg43 As String
    Dim reg44 As String
    Dim reg45 As String
    Dim reg46 As String
    Dim reg47 As String
    Dim reg48 As String
    Dim reg49 As String
    Dim reg50 As String
    Dim reg51 As String
    Dim reg52 As String
    Dim reg53 As String
    Dim reg54 As String
    Dim reg55 As String
    Dim reg56 As String
    Dim reg57 As String
    Dim reg58 As String

    Dim r1 As String
    Dim r2 As String
    Dim r3 As String
    Dim r4 As String
    Dim r5 As String
    Dim r6 As String
    Dim r7 As String
    Dim r8 As String
    Dim r9 As String
    Dim r10 As String
    Dim r11 As String
    Dim r12 As String
    Dim r13 As String
    Dim r14 As String
    Dim r15 As String
    ''' <summary>
    ''' Friend WithEvents lets any Handles clause in the partial class Main attach to this control's
    ''' events automatically. Assigning a different control to the field moves those handlers to the
    ''' new control.
    ''' </summary>
    Friend WithEvents Kakunin As System.Windows.Forms.Button
    ''' <summary>
    ''' The field has the same name as its type, so inside Main the bare name FolderBrowserDialog
    ''' resolves to this field. Creating a new dialog there needs the qualified type name
    ''' System.Windows.Forms.FolderBrowserDialog.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' A ContextMenuStrip appears on right-click only for controls whose ContextMenuStrip property
    ''' refers to it.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents リストから削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents リサイズ確認ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CBFuka As System.Windows.Forms.CheckBox
    Friend WithEvents TxtRename As System.Windows.Forms.TextBox
    Friend WithEvents CBRename As System.Windows.Forms.CheckBox
    Friend WithEvents CB_OpenFolder As System.Windows.Forms.CheckBox
    Friend WithEvents CB_html As System.Windows.Forms.CheckBox
    Dim r16 As String
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_html As System.Windows.Forms.TextBox
    Friend WithEvents TxtFuka As System.Windows.Forms.TextBox
    Dim r17 As String
    Dim r18 As String
    Friend WithEvents CB_openhtml As System.Windows.Forms.CheckBox
    Dim r19 As String
    Dim r20 As String
    Dim r21 As String
    ''' <summary>
    ''' RadioButtons that share one parent container uncheck each other when one is checked. Groups
    ''' meant as independent choices must sit in separate containers, such as Panel1 or the group
    ''' boxes.
    ''' </summary>
    Friend WithEvents RBUXGA As System.Windows.Forms.RadioButton
    Friend WithEvents RBSXGA As System.Windows.Forms.RadioButton
    Friend WithEvents CBExif As System.Windows.Forms.CheckBox
    Dim r22 As String
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RBext1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBext3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBext2 As System.Windows.Forms.RadioButton
    Dim r23 As String
    Dim r24 As String
    Dim r25 As String
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is a String, so using this box as a number needs parsing. For text that isn't a
    ''' number, Integer.Parse throws FormatException, while Integer.TryParse returns False.
    ''' </summary>
    Friend WithEvents Txt_Size As System.Windows.Forms.TextBox
    Friend WithEvents CB_SIZE As System.Windows.Forms.CheckBox
    Dim r26 As String
    Dim r27 As String
    Dim r28 As String
    Dim r29 As String
    Dim r30 As String
    Dim r31 As String
    Dim r32 As String
    Dim r33 As String
    Dim r34 As String
    Dim r35 As String
    Dim r36 As String
    Dim r37 As String
    Dim r38 As String
    Dim r39 As String
    Dim r40 As String
    Dim r41 As String
    Dim r42 As String
    Dim r43 As String
    Dim r44 As String
    Dim r45 As String
    Dim r46 As String
    Dim r47 As String
    Dim r48 As String
    Dim r49 As String
    Dim r50 As String
    Dim r51 As String
    Dim r52 As String
    Dim r53 As String
    Dim r54 As String
    Dim r55 As String
    Dim r56 As String
    Dim r57 As String
    Dim r58 As String
    Friend WithEvents CB_log As System.Windows.Forms.CheckBox
    Friend WithEvents CBTimeS As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CBBEST As System.Windows.Forms.CheckBox
    Friend WithEvents CBtopmost As System.Windows.Forms.CheckBox
    Friend WithEvents CBkakunintopmost As System.Windows.Forms.CheckBox
    Friend WithEvents TxtFuka2 As System.Windows.Forms.TextBox
    Friend WithEvents CBFuka2 As System.Windows.Forms.CheckBox
    Friend WithEvents RB_R As System.Windows.Forms.RadioButton
    Friend WithEvents CBFNEX As System.Windows.Forms.CheckBox
    Friend WithEvents CBMF1 As System.Windows.Forms.RadioButton
    Friend WithEvents CBMF2 As System.Windows.Forms.RadioButton
    Friend WithEvents CBSubfolder As System.Windows.Forms.CheckBox
    Friend WithEvents Btnstop As System.Windows.Forms.Button
    Friend WithEvents Listdel As System.Windows.Forms.CheckBox
    Friend WithEvents CB_GPS As System.Windows.Forms.CheckBox
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents RBSS32 As System.Windows.Forms.RadioButton
    Friend WithEvents RBQVGA32 As System.Windows.Forms.RadioButton
    Friend WithEvents RBHVGA32 As System.Windows.Forms.RadioButton
    Friend WithEvents RBVGA32 As System.Windows.Forms.RadioButton
    Friend WithEvents RBSVGA32 As System.Windows.Forms.RadioButton
    Friend WithEvents RBXGA32 As System.Windows.Forms.RadioButton
    Friend WithEvents RBSXGA32 As System.Windows.Forms.RadioButton

#End Region

#Region "隠し機能"
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Dim extname As String
    ''' <summary>
    ''' Private IContainer that starts as Nothing. Components added to it are disposed together when
    ''' the container itself is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region


#Region "プロジェクトフォーム"
    ''' <summary>
    ''' Assigning a new Image to a PictureBox does not dispose the previous one. The code that owns
    ''' that image must call Dispose on it to release the GDI+ bitmap and any file it keeps open;
    ''' this applies equally to PB1.
    ''' </summary>
    Friend WithEvents PicDest As System.Windows.Forms.PictureBox
    Friend WithEvents BtnHenkan As System.Windows.Forms.Button
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms. FileNames then lists every
    ''' chosen path if Multiselect is True, while FileName gives only the first.
    ''' </summary>
    Friend WithEvents OFD1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BtnSouce As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GP3 As System.Windows.Forms.GroupBox
    Friend WithEvents RBHVGA As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GP1 As System.Windows.Forms.GroupBox
    Friend WithEvents GP2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBSVGA As System.Windows.Forms.RadioButton
    Friend WithEvents GP4 As System.Windows.Forms.GroupBox
    Friend WithEvents GP6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while nothing is chosen, so code reading JQ
    ''' or CBcl has to handle that state. Setting Text on a DropDownList-style ComboBox only takes
    ''' effect when the text matches an item.
    ''' </summary>
    Friend WithEvents JQ As System.Windows.Forms.ComboBox
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RBMotoR As System.Windows.Forms.RadioButton
    Friend WithEvents RBDR As System.Windows.Forms.RadioButton
    Friend WithEvents RBCustom As System.Windows.Forms.RadioButton
    Friend WithEvents RBSS As System.Windows.Forms.RadioButton
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents RBJpg As System.Windows.Forms.RadioButton
    Friend WithEvents RBPng As System.Windows.Forms.RadioButton
    Friend WithEvents RBBmp As System.Windows.Forms.RadioButton
    Friend WithEvents RBGif As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Value must stay between Minimum and Maximum, 0 and 100 unless changed. For example, setting
    ''' Value to 101 under those defaults throws ArgumentOutOfRangeException, so a per-file counter
    ''' has to match Maximum to the item count before stepping.
    ''' </summary>
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Cpass As System.Windows.Forms.CheckBox
    Friend WithEvents RBTif As System.Windows.Forms.RadioButton
    Friend WithEvents CBcl As System.Windows.Forms.ComboBox
    Friend WithEvents RBXGA As System.Windows.Forms.RadioButton
    Friend WithEvents RBQVGA As System.Windows.Forms.RadioButton
    Friend WithEvents RBVGA As System.Windows.Forms.RadioButton
    Friend WithEvents RBMoto As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Set by SaveJPGWithCompressionSetting when a save fails; 変換開始 clears it at the start of
    ''' each run.
    ''' </summary>
    Dim errorOccurred As Boolean
#End Region

End Class
