Imports System.IO
Imports System.Xml

Public Class StartTests
    <Fact>
    Public Sub LoadRaisesOlderSiteListReadsConfigAndShowsTrialTitle()
        ' This version 4.0 list has two ListUrl entries, one of them empty.
        UseShippedFiles("<Doc Version=""4.0""><ListUrl><Name>a</Name></ListUrl><ListUrl/></Doc>")
        ' The flag is set to False before Show so the test can prove that loading the config sets
        ' it back to True.
        CynoNor.ModMain.Sys_IfDelRepeat = False
        Dim Main As CynoNor.FrmMain = CynoNor.My.Forms.FrmMain
        Try
            Main.Show()
            Dim Doc As New XmlDocument
            Doc.Load(CynoNor.ModMain.SiteList_FilePath)
            ' Loading raises the version to 5.0 and gives every ListUrl, the empty one included,
            ' IFGetHref "False" and an empty GetHref.
            Assert.Equal("5.0", Doc.SelectSingleNode("Doc").Attributes("Version").InnerText)
            For Each ListUrl As XmlNode In Doc.SelectNodes("Doc/ListUrl")
                Assert.Equal("False", ListUrl("IFGetHref").InnerText)
                Assert.Equal("", ListUrl("GetHref").InnerText)
            Next
            ' Both entries are loaded, so the count is 2.
            Assert.Equal(2, CynoNor.ModMain.Sys_ListUrl.Count)
            Assert.True(CynoNor.ModMain.Sys_IfDelRepeat)
            Assert.Equal(CynoNor.ModMain.MeTitle, Main.Text)
            Assert.Contains("[试用版]", Main.Text)
        Finally
            Main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LicenseFileStillLeavesTrial()
        UseShippedFiles()
        Dim License As String = Path.Combine(Application.StartupPath, "CynoNor.License")
        ' The license file holds S_UserCode followed by CRLF.
        File.WriteAllText(License, CynoNor.ModMain.S_UserCode & vbCrLf)
        Try
            CynoNor.ModMain.LoadMain()
            Assert.NotEqual("", CynoNor.ModMain.S_UserCode)
            ' Even with this file in place, SoftRegTrue stays False and the title keeps the trial
            ' marker.
            Assert.False(CynoNor.ModMain.SoftRegTrue)
            Assert.Contains("[试用版]", CynoNor.ModMain.MeTitle)
        Finally
            ' The file is removed so later tests start without a license.
            File.Delete(License)
        End Try
    End Sub
End Class
