Imports System.IO

Public Class ModMainTests
    <Fact>
    Public Sub HtmlCodesBecomeTextWithShippedCodeList()
        UseShippedFiles()
        ' The code list must be loaded before fmathtmlcode can turn entities into text.
        CynoNor.ModMain.LoadReCodeList()
        ' Decimal entities such as &#46; and hex entities such as &#x40; are both decoded.
        Assert.Equal("a.b-c_d@e.com", CynoNor.ModMain.fmathtmlcode("a&#46;b&#45;c&#95;d&#x40;e&#x2e;com"))
        Assert.Equal("x@y.cn", CynoNor.ModMain.fmathtmlcode("x&#64;y&#46;cn"))
    End Sub

    <Fact>
    Public Sub WriteLogAppendsOnlyWhenIfSaveLog()
        Dim LogPath As String = Path.Combine(Application.StartupPath, "Log.txt")
        ' The log is deleted first so that the File.Exists check proves nothing was written while
        ' logging was off.
        File.Delete(LogPath)
        Try
            CynoNor.ModMain.Sys_IfSaveLog = False
            CynoNor.ModMain.WriteLog("http://a.example/")
            Assert.False(File.Exists(LogPath))
            CynoNor.ModMain.Sys_IfSaveLog = True
            CynoNor.ModMain.WriteLog("http://a.example/")
            CynoNor.ModMain.WriteLog("http://b.example/")
            Dim Lines() As String = File.ReadAllLines(LogPath)
            Assert.Equal(2, Lines.Length)
            Assert.EndsWith(" http://b.example/", Lines(1))
            Assert.True(Date.Now.Subtract(CDate(Lines(1).Substring(0, Lines(1).Length - 18))).TotalMinutes < 1)
        Finally
            ' ModMain flags are shared across tests, so logging is turned off again here.
            CynoNor.ModMain.Sys_IfSaveLog = False
            File.Delete(LogPath)
        End Try
    End Sub

    <Fact>
    Public Sub MemoryTrimSwallowsMissingKernel32()
        ' The test passes as long as the call throws nothing.
        CynoNor.ModMain.SetProcessWorkingSetSize()
    End Sub
End Class
