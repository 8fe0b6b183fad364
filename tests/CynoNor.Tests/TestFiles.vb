Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'测试用：数据文件在测试输出目录，注册文件和日志在 Application.StartupPath（测试宿主程序的目录）
Module TestFiles
    ''' <summary>
    ''' Config.xml, ReCodeList.xml and SiteList.xml are expected in this output directory.
    ''' </summary>
    Public ReadOnly Dir As String = AppDomain.CurrentDomain.BaseDirectory

    '在主程序之前给配置文件路径赋值，并可换一个 SiteList.xml
    Public Sub UseShippedFiles(Optional ByVal SiteListXml As String = Nothing)
        CynoNor.ModMain.Config_FilePath = Path.Combine(Dir, "Config.xml")
        CynoNor.ModMain.ReCodeList_FilePath = Path.Combine(Dir, "ReCodeList.xml")
        CynoNor.ModMain.SiteList_FilePath = Path.Combine(Dir, "SiteList.xml")
        ' A custom list goes to a temp file, so the shipped SiteList.xml is never rewritten when
        ' loading upgrades its version.
        If SiteListXml IsNot Nothing Then CynoNor.ModMain.SiteList_FilePath = TempFile(SiteListXml)
    End Sub

    Public Function TempFile(ByVal Text As String) As String
        ' GetTempFileName creates an empty file, which WriteAllText then overwrites with Text.
        Dim FilePath As String = Path.GetTempFileName()
        File.WriteAllText(FilePath, Text)
        Return FilePath
    End Function

    '等待，期间处理窗体消息
    Public Sub WaitFor(ByVal Done As Func(Of Boolean))
        ' The wait is capped at 30 seconds so a hung analysis cannot stall the run.
        Dim Until As Date = Now.AddSeconds(30)
        Do Until Done() OrElse Now > Until
            ' DoEvents lets queued messages run, such as the ticks of the closer timer.
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        ' If the wait timed out, this assert fails the test instead of letting it pass silently.
        Assert.True(Done())
    End Sub
End Module
