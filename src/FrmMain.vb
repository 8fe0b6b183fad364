''' <summary>
''' Main form: on load it runs LoadMain and then takes its title from MeTitle, opens FrmData as an
''' owned window to import addresses, and writes the Lv_MailList items to a text file on export.
''' SaveMailList is Friend so tests can call it without the save dialog.
''' </summary>
Public Class FrmMain

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadMain()
        ' MeTitle is read only after LoadMain has run, and at that point it carries the trial
        ' marker that StartTests checks for.
        Me.Text = MeTitle
    End Sub

    Private Sub BtnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImport.Click
        '邮件地址管理
        FrmData.Show(Me)
    End Sub

    Private Sub BtnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        '导出邮箱列表
        Using SfDlg As New SaveFileDialog
            With SfDlg
                .Title = "保存邮箱地址列表文件"
                .FileName = "邮箱地址列表文件"
                .DefaultExt = "txt"
                .Filter = "文本文件(*.txt)|*.txt"
                ' A file is written only when the user confirms with OK; cancelling writes
                ' nothing.
                If (.ShowDialog() = DialogResult.OK) Then
                    SaveMailList(.FileName)
                End If
            End With
        End Using
    End Sub

    '每行一个邮址，以 CRLF 结尾
    Friend Sub SaveMailList(ByVal FilePath As String)
        ' The StreamWriter overwrites any existing file at this path.
        Using Sw As New System.IO.StreamWriter(FilePath)
            For Each Lvi As ListViewItem In Lv_MailList.Items
                Sw.Write(Lvi.Text & vbCrLf)
            Next
        End Using
    End Sub
End Class
