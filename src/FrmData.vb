Option Explicit On
Imports System.IO
Imports DalvaBexClassLibrary
Imports System.Threading


''' <summary>
''' Collects the chosen text files of addresses, then reads them on a background thread and adds
''' each non-empty line to FrmMain's Lv_MailList. Button1 and Button3 edit the file list, and
''' Button2 starts Go on thread T. Go calls LoadToLvList once per file, and both call AddItem, which
''' acts on its first argument: "提示" updates the status label, "完成" shows the final summary and
''' closes the form, and any other value adds an address. EmailNum and EmailDelNum are updated from
''' both threads and reported in the summary.
''' </summary>
Public Class FrmData
    Public T As System.Threading.Thread
    Private SearchTrue As Boolean

    '定义搜有线程
    Public Delegate Sub AddItemCallback(ByVal StrType As String, ByVal Str1 As String, ByVal Str2 As String, ByVal Str3 As String)

    ''' <summary>
    ''' When called from the worker thread, AddItem calls itself again through Me.Invoke, so every
    ''' control update runs on the UI thread. On Error Resume Next means any failure in here is
    ''' silently skipped.
    ''' </summary>
    Private Sub AddItem(ByVal StrType As String, ByVal Str1 As String, ByVal Str2 As String, ByVal Str3 As String)
        On Error Resume Next

        If Owner.InvokeRequired Then
            Dim cb As New AddItemCallback(AddressOf AddItem)
            Me.Invoke(cb, New Object() {StrType, Str1, Str2, Str3})
        Else

            '完成发送保存结果
            If StrType = "完成" Then
                MessageBox.Show("全部分析完成，请导出保存结果！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
                FrmMain.TxtBar1.Text = "邮箱:" & FrmMain.Lv_MailList.Items.Count
                FrmMain.TextBox1.Text = "全部分析完成，请导出保存结果,共计邮箱数量 " & EmailNum - EmailDelNum & " 去除重复邮箱 " & EmailDelNum
                Me.Close()

                '状态显示
            ElseIf StrType = "提示" Then
                Label1.Text = "共" & Str2 & "个，正在执行第" & Str1 & "个分析"
            Else

                '接收结果
                If Sys_IfDelRepeat = True Then

                    Dim mi As Integer

                    mi = 0
                    ' When Sys_IfDelRepeat is True, every existing list item is scanned for each
                    ' new address. On an exact text match the address is counted as removed and is
                    ' not added, so each check costs one pass over the whole list.
                    Do While mi <= FrmMain.Lv_MailList.Items.Count - 1
                        If Str1 = FrmMain.Lv_MailList.Items.Item(mi).Text Then
                            EmailDelNum += 1

                            Exit Sub
                        End If
                        mi = mi + 1
                    Loop
                End If
                FrmMain.Lv_MailList.Items.Add(Str1, 0)
                Dim v1 As Short
                ' Progress is the line index over the last index, e.g. Str2 "3" and Str3 "9" gives
                ' 33. The value is capped at 100 before it is assigned.
                v1 = Math.Round(CDbl(Str2) / CDbl(Str3) * 100, 0)
                If v1 < 100 Then
                    ProgressBar1.Value = v1
                Else
                    ProgressBar1.Value = 100
                End If
            End If
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '载入嗅探txt文件目录
        Dim StrFileDir As String
        StrFileDir = ""
        Using OfDlg As New OpenFileDialog
            With OfDlg
                .Title = "选择邮箱地址列表文件"
                .FileName = "邮箱地址列表文件"
                .DefaultExt = "txt"
                .Filter = "文本文件(*.txt)|*.txt"
                If (.ShowDialog() = DialogResult.OK) Then
                    StrFileDir = .FileName
                End If
            End With
        End Using

        If StrFileDir = "" Then
            Exit Sub
        End If

        '判断是否已经添加过了
        Dim IsExists As Boolean
        IsExists = False

        Dim i As Short
        i = 0
        ' The loop always runs to the end and only sets a flag, so a path is listed at most once.
        Do While (i <= FileList.Items.Count - 1)
            If FileList.Items.Item(i).ToString = StrFileDir Then
                IsExists = True
            End If
            i = i + 1
        Loop

        If IsExists = False Then
            FileList.Items.Add(StrFileDir)
        Else
            MessageBox.Show("该邮箱列表文件已经存在！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '删除邮箱列表文件
        If FileList.SelectedItems.Count = 0 OrElse (T IsNot Nothing AndAlso T.IsAlive) Then
            Exit Sub
        End If
        ' Only the item at SelectedIndex is removed.
        FileList.Items.RemoveAt(FileList.SelectedIndex)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '开始分析搜索
        If FileList.Items.Count = 0 Then
            MessageBox.Show("请添加邮箱列表文件！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' A click while T still runs starts nothing, so one thread at a time reads FileList.
        If T IsNot Nothing AndAlso T.IsAlive Then Exit Sub
        T = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf Go))
        With T
            .Name = "LodEmail"
            .IsBackground = True
            .Start()
        End With

    End Sub
    Private Sub Go()
        On Error Resume Next
        Dim LTxt As DalvaBexClassLibrary.TxtClass
        LTxt = New TxtClass

        Dim k1 As Integer   '循环
        Dim Max As Integer
        Max = FileList.Items.Count - 1
        For k1 = 0 To Max    '循环分析
            Dim EmailListFilename As String
            EmailListFilename = FileList.Items.Item(k1).ToString

            '分析文件是否存在
            If (File.Exists(EmailListFilename)) Then
                ' Passes a 1-based position and a total, so the second of three files shows 第2 of
                ' 共3.
                Call AddItem("提示", k1 + 1, Max + 1, "")
                Thread.Sleep(500)
                LoadToLvList(LTxt.TextRead(EmailListFilename))   '读取邮箱列表并添加到LV中
            End If
        Next
        ' Sent after the loop even when none of the files existed, so the summary always appears.
        Call AddItem("完成", "", "", "")


    End Sub

    Private Sub LoadToLvList(ByVal TxtCode As String)
        On Error Resume Next
        If TxtCode = "" Then Exit Sub
        ' R1 is UBound, so the last piece is read too: a final line without a trailing CRLF is kept,
        ' and the empty piece after a final CRLF is skipped.
        Dim TxtSplit = Split(TxtCode, vbCrLf)
        Dim R1 As Long
        R1 = UBound(TxtSplit)

        Dim K1 As Long
        Dim TxtEmail As String
        For K1 = 0 To R1
            TxtEmail = TxtSplit(K1)
            If TxtEmail <> "" Then
                EmailNum += 1
                Call AddItem("", TxtEmail, K1, R1)
            End If
        Next


    End Sub

    Private Sub FrmData_FormClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        On Error Resume Next
        T.Abort()

    End Sub

    ''' <summary>
    ''' Counts every non-empty line read, including lines later skipped as duplicates.
    ''' </summary>
    Private EmailNum As Long
    Private EmailDelNum As Long
End Class
