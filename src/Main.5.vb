' Event handlers on the main form let the user pick source images, choose a folder for resized
' output, and reset the selection. Chosen files are added to ListBox1 as full paths and to
' ListBox2 as bare names, with the running count shown in Label4. Both the source and output
' folders are stored through SaveSetting under "RCKP", so each dialog reopens at the last folder
' used.
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    '「元画像を選択」ボタンクリック時
    Private Sub BtnSouce_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSouce.Click
        'OpenFileDialogをインスタンス化
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "ピクチャファイル|*.BMP;*.GIF;*.JPG;*.JPEG;*.PNG;*.TIF;*.TIFF;*.bmp;*.gif;*.jpg;*.jpeg;*.png;*.tif;*.tiff"
        ' The later assignment to False is the value that takes effect.
        ofd.RestoreDirectory = True
        ofd.Multiselect = True
        '最後に保存したフォルダを初期表示する(②)
        ofd.RestoreDirectory = False
        ' On first run nothing is stored, so the dialog falls back to C:\.
        ofd.InitialDirectory = GetSetting("RCKP", "Step1", "key", "C:\") '最後に変換したフォルダパスを表示
        If ofd.ShowDialog() = DialogResult.OK Then
            '複数のファイル名を代入
            Dim strFile As String
            Dim fileCount As Integer
            ' Items are appended, so picking the same file again lists it twice and adds to the
            ' count.
            For Each strFile In ofd.FileNames
                ListBox1.Items.Add(strFile)
                m_MotoDir = Path.GetDirectoryName(strFile) '元画像格納フォルダのディレクトリ名作成
                reg1 = m_MotoDir
                ' Saved once per file, so the last file's folder is kept; one dialog returns files
                ' from a single folder.
                SaveSetting("RCKP", "Step1", "key", reg1)
            Next
            ' ListBox2 is filled in the same order as ListBox1, so equal indexes refer to the same
            ' file.
            For Each strFile In ofd.FileNames
                ListBox2.Items.Add(Path.GetFileName(strFile)) 'ファイル名表示
            Next 'ファイルリスト
            'List1、Listboxコントペイントのファイル数表示
            fileCount = ListBox1.Items.Count '選択したファイル数
            ' This count covers every file picked since the last clear, not only this dialog's
            ' files.
            Label4.Text = CStr(fileCount)
        End If
    End Sub

    '「リサイズ保存フォルダを選択」ボタンクリック時
    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim fbd As New FolderBrowserDialog()
        m_Dir = GetSetting("RCKP", "Step2", "opt3", "C:\") '最後に変換したフォルダパスを表示
        fbd.SelectedPath = m_Dir
        fbd.Description = "リサイズした画像を保存するフォルダを指定します。"
        'ユーザーが「キャンセル」ボタンをクリックすると処理中止
        If fbd.ShowDialog() <> DialogResult.OK Then
        Else
            ' The folder is only kept and saved when the user confirms with OK.
            m_Dir = fbd.SelectedPath
            MsgBox("リサイズ画像保存フォルダに" & "　" & m_Dir & "　を指定しました。", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "リサイズ画像保存フォルダ")
            'ユーザーが前に選択したパスをレジストリに記録する
            SaveSetting("RCKP", "Step2", "opt3", m_Dir)
            Label1.Text = m_Dir
        End If
    End Sub

    ''' <summary>
    ''' Label1 and the stored settings are left untouched, so both dialogs still open at the last
    ''' folders.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnClear.Click
        ListBox2.Items.Clear() 'リストボックスの初期化
        ListBox1.Items.Clear() 'リストボックスの初期化
        m_MotoDir = ""
        m_Dir = ""
        Label4.Text = "0"
    End Sub

End Class
