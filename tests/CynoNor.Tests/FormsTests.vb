Imports System.IO

Public Class FormsTests
    '从主窗体打开邮件地址管理，分析文件，关掉结束时的消息框
    Private Shared Sub Import(ByVal Main As CynoNor.FrmMain, ByVal ParamArray Files() As String)
        ' The click shows the default instance, so My.Forms.FrmData on the next line returns that
        ' same form.
        Main.BtnImport.PerformClick()
        Dim Data As CynoNor.FrmData = CynoNor.My.Forms.FrmData
        Assert.Same(Main, Data.Owner)
        Data.FileList.Items.AddRange(Files)
        ' The analysis ends in a message box titled 提示 that would block the test, so this timer
        ' closes any such box while WaitFor pumps messages.
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    ' OpenForms is copied with ToArray because closing a box
                                    ' changes the collection during the loop.
                                    For Each Box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If Box.Text = "提示" Then Box.Close()
                                    Next
                                End Sub
        Closer.Start()
        Data.Button2.PerformClick()
        Data.Button2.PerformClick() '分析中再点开始，不再读一遍
        ' The test waits for both the closed form and the finished worker thread T, so the list is
        ' complete before anyone reads it.
        WaitFor(Function() Data.IsDisposed AndAlso Not Data.T.IsAlive)
        Closer.Dispose()
    End Sub

    Private Shared Function ListOf(ByVal Main As CynoNor.FrmMain) As String()
        Return Main.Lv_MailList.Items.Cast(Of ListViewItem).Select(Function(Lvi) Lvi.Text).ToArray()
    End Function

    Private Shared Function Started() As CynoNor.FrmMain
        UseShippedFiles()
        Dim Main As CynoNor.FrmMain = CynoNor.My.Forms.FrmMain
        Main.Show()
        Return Main
    End Function

    Private ReadOnly First As String = TempFile("a@x.com" & vbCrLf & "b@x.com" & vbCrLf)
    Private ReadOnly Second As String = TempFile("c@x.com" & vbCrLf & "a@x.com" & vbCrLf & "d@x.com")

    <Fact>
    Public Sub ImportSkipsRepeatsAndKeepsLastLineWithoutCrLf()
        Dim Main As CynoNor.FrmMain = Started()
        Try
            Import(Main, First, Second)
            Assert.Equal({"a@x.com", "b@x.com", "c@x.com", "d@x.com"}, ListOf(Main))
            Assert.Equal("邮箱:4", Main.TxtBar1.Text)
            Assert.Equal("全部分析完成，请导出保存结果,共计邮箱数量 4 去除重复邮箱 1", Main.TextBox1.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ImportKeepsRepeatsWhenIfDelRepeatFalse()
        Dim Main As CynoNor.FrmMain = Started()
        Try
            ' This is set after Started, because loading FrmMain reads the config and sets the
            ' flag back to True, as StartTests shows.
            CynoNor.ModMain.Sys_IfDelRepeat = False
            Import(Main, First, Second)
            Assert.Equal({"a@x.com", "b@x.com", "c@x.com", "a@x.com", "d@x.com"}, ListOf(Main))
            Assert.Equal("全部分析完成，请导出保存结果,共计邮箱数量 5 去除重复邮箱 0", Main.TextBox1.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ExportIsReadBackToTheSameList()
        Dim Main As CynoNor.FrmMain = Started()
        Dim Saved As String = Path.GetTempFileName()
        Try
            Import(Main, Second)
            Main.SaveMailList(Saved)
            Assert.Equal("c@x.com" & vbCrLf & "a@x.com" & vbCrLf & "d@x.com" & vbCrLf, File.ReadAllText(Saved))
            ' The list is cleared first, otherwise the reimport would merge with the addresses
            ' already shown.
            Main.Lv_MailList.Items.Clear()
            Import(Main, Saved)
            Assert.Equal({"c@x.com", "a@x.com", "d@x.com"}, ListOf(Main))
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FrmwebAndProcessbarOpen()
        Using Web As New CynoNor.frmweb, Bar As New CynoNor.processbar
            Web.Show()
            Bar.Show()
            Assert.NotNull(Web.Icon)
            Assert.Equal("用户注册信息提交", Web.Text)
        End Using
    End Sub
End Class
