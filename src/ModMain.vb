Imports System.Xml '为了使用XML类,自动提示OFF改过来。
Imports Microsoft.Win32
Imports DalvaBexClassLibrary

''' <summary>
''' Holds the program's shared state and its start-up sequence. LoadMain derives S_UserCode through
''' RegClass and reads Config.xml into the Sys_ fields. It then compares a license file with a
''' computed code to set SoftRegTrue and MeTitle, upgrades SiteList.xml and loads the site and
''' replacement node lists. Other code reads these module fields directly, so WriteLog and
''' fmathtmlcode depend on LoadMain having run first. Each loader catches its own errors, so a
''' missing or malformed XML file leaves the related fields at their defaults or earlier values.
''' </summary>
Module ModMain
    '-----------------------------------续费查询信息
    Public S_DalvaBexPassWord As String                          '密码
    Public S_UserCode As String                                 '用户码
    Public IFGetDomainName As Boolean
    Public S_UserKey As String = "YOUR_PRIVATE_KEY"             '私有密钥 

    Public S_UserInt As Int16 = 7                               '取加密号码算法，合法区间 0-9 最好为质数
    ''' <summary>
    ''' Only GetRegCode receives this value; GetUserCode in LoadMain is given a fixed 16 instead.
    ''' </summary>
    Public S_KeyNum As Int16 = 32                               '定制密钥位数，范围 2、-32 位 

    Public DalvaBexTrue As Boolean = False                       '是深维绿色软件库
    ''' <summary>
    ''' Written only by LoadUserRegTrue: True just when the license file text equals the non-empty
    ''' code from GetRegCode.
    ''' </summary>
    Public SoftRegTrue As Boolean = False                       '是否注册版
    '----------------------------------------------配置文件徐路(在主程序之前赋值)
    Public UserConfig_FilePath As String = Application.StartupPath + "\UserConfig.xml"
    Public Config_FilePath As String = Application.StartupPath + "\Config.xml"
    Public SiteList_FilePath As String = Application.StartupPath + "\SiteList.xml"
    Public DataModeFilePath As String = Application.StartupPath + "\mode.dll"
    Public ReCodeList_FilePath As String = Application.StartupPath + "\ReCodeList.xml"


    '------------------------------------------------------------------强制清除内存
    Private Declare Auto Function SetProcessWorkingSetSize Lib "kernel32.dll" _
                (ByVal procHandle As IntPtr, ByVal min As Integer, ByVal max As Integer) As Boolean
    ''' <summary>
    ''' Passing -1 for both limits asks Windows to trim the process working set; any error from the
    ''' call is ignored.
    ''' </summary>
    Public Sub SetProcessWorkingSetSize()
        Try
            SetProcessWorkingSetSize(Process.GetCurrentProcess().Handle, -1, -1)
        Catch ex As Exception

        End Try
    End Sub
    '----------------------------------------------------------------------------加载配置文件XML
    Public Sys_IfAutoSave As Boolean      '是否自动保存
    Public Sys_AutoSavePath As String     '保存的位置
    Public Sys_IfShutDown As Boolean      '搜索完后是否自动关机
    Public Sys_GetPauseNum As Integer     '获取地址分页条数
    Public Sys_PauseTimes As Integer      '每次暂停时间/秒
    Public Sys_IfDelRepeat As Boolean     '已搜索的地址不搜索
    Public Sys_SoftIcoTrue As Boolean     '是否小图标显示
    Public Sys_IFGetDomainName As Boolean '是否采集网址
    Public Sys_RepTxt As String           '替换的文字
    Public Sys_IfSaveLog As Boolean       '是否保存日志
    ''' <summary>
    ''' The Doc/WebUrl and Doc/ListUrl node lists, filled by LoadSiteListXml; they stay Nothing if
    ''' that load fails.
    ''' </summary>
    Public Sys_WebUrl As XmlNodeList         '搜索网址
    Public Sys_ListUrl As XmlNodeList     '采集页数据
    '-------------------------------------------------------------------加载编码库
    Public Sys_ReCodeList As XmlNodeList  '编码库
    Public MeTitle As String              '标题

    ''' <summary>
    ''' Order matters: S_UserCode must exist before LoadUserRegTrue runs. UpdateSiteList must
    ''' rewrite SiteList.xml before LoadSiteListXml reads it, so the ListUrl nodes already carry
    ''' IFGetHref and GetHref. An exception in any step skips all later steps.
    ''' </summary>
    Public Sub LoadMain()
        Try
            '检查用户是否注册
            Dim B_DalvaBexReg As RegClass = New RegClass
            S_DalvaBexPassWord = B_DalvaBexReg.GetMakeMD5("YOUR_PASSWORD") '密码
            ' The same password, S_UserKey and S_UserInt are passed again to GetRegCode in
            ' LoadUserRegTrue.
            S_UserCode = B_DalvaBexReg.GetUserCode(S_DalvaBexPassWord, S_UserKey, S_UserInt, 16)
            '--------------------------------加载配置文件
            LoadConfig()
            '#-------------------------------用户是否消費
            LoadUserRegTrue()
            UpdateSiteList()
            '加载网址导航截采数据
            LoadSiteListXml()
            LoadReCodeList()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpdateSiteList()
        Try
            Dim xmlDoc As XmlDocument
            xmlDoc = New XmlDocument
            xmlDoc.Load(SiteList_FilePath)
            Dim listElement As XmlNode
            Dim Version As String
            Dim listI As Integer
            Dim U1 As XmlElement
            listElement = xmlDoc.SelectSingleNode("Doc")
            Version = listElement.Attributes("Version").InnerText
            '-----------------------添加新节点
            If Version <> "5.0" Then
                listElement.Attributes("Version").InnerText = "5.0"
                Dim m As XmlNodeList = xmlDoc.SelectNodes("Doc/ListUrl")
                For listI = 0 To m.Count - 1
                    '是否采集链接
                    U1 = xmlDoc.CreateElement("IFGetHref")
                    U1.InnerText = "False"
                    m.Item(listI).AppendChild(U1)
                    '采集链接
                    U1 = xmlDoc.CreateElement("GetHref")
                    U1.InnerText = ""
                    m.Item(listI).AppendChild(U1)

                Next
                ' Saved only when the version changed. A missing Doc node or Version attribute
                ' throws earlier and is swallowed, leaving the file as it was.
                xmlDoc.Save(SiteList_FilePath)

            End If
            xmlDoc = Nothing

        Catch ex As Exception

        End Try
    End Sub

    '-----------------------------------------------------------加载配置文件
    Public Sub LoadConfig()
        ' Each setting loads on its own line: a missing node makes .InnerText fail, and that
        ' assignment alone is skipped. Boolean and Integer fields rely on implicit conversion of
        ' text such as "True" or "30", and text that cannot convert is skipped the same way. If
        ' Load fails, every lookup fails and no field changes.
        On Error Resume Next
        Dim xmlDoc As XmlDocument
        xmlDoc = New XmlDocument
        xmlDoc.Load(Config_FilePath)
        Sys_IfAutoSave = xmlDoc.SelectSingleNode("Configuration/IfAutoSave").InnerText      '是否自动保存
        Sys_AutoSavePath = xmlDoc.SelectSingleNode("Configuration/AutoSavePath").InnerText           '自动保存路径
        Sys_IfShutDown = xmlDoc.SelectSingleNode("Configuration/IfShutDown").InnerText       '搜索完后是否自动关机
        Sys_GetPauseNum = xmlDoc.SelectSingleNode("Configuration/GetPauseNum").InnerText      '获取份页数
        Sys_PauseTimes = xmlDoc.SelectSingleNode("Configuration/PauseTimes").InnerText       '暂停时间
        Sys_IfDelRepeat = xmlDoc.SelectSingleNode("Configuration/IfDelRepeat").InnerText      '已搜索的地址不搜索
        Sys_SoftIcoTrue = xmlDoc.SelectSingleNode("Configuration/SoftIcoTrue").InnerText      '是否加载图标库
        Sys_IFGetDomainName = xmlDoc.SelectSingleNode("Configuration/IFGetDomainName").InnerText  '是否采集网址
        Sys_RepTxt = xmlDoc.SelectSingleNode("Configuration/RepTxt").InnerText            '替换的文字
        Sys_IfSaveLog = xmlDoc.SelectSingleNode("Configuration/IfSaveLog").InnerText      '是否保存日志
        xmlDoc = Nothing
    End Sub
    '---------------------------------------------------------加载编码库
    Public Sub LoadReCodeList()
        Try
            Dim xmlDoc As XmlDocument
            xmlDoc = New XmlDocument
            xmlDoc.Load(ReCodeList_FilePath)
            Sys_ReCodeList = xmlDoc.SelectNodes("Doc/List")
            xmlDoc = Nothing


        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Gives the trial title and SoftRegTrue False when S_UserCode is empty, when CynoNor.License
    ''' is missing, or when its trimmed text differs from GetRegCode's result.
    ''' </summary>
    Private Sub LoadUserRegTrue()
        On Error Resume Next
        If S_UserCode = "" Then
            MeTitle = "深维超级邮箱搜索软件" + " V" + Application.ProductVersion + " [试用版] 可搜索任意网站、论坛、搜索引擎、商贸网等..."
            SoftRegTrue = False
            Exit Sub
        End If
        Dim ClientCode As String
        Dim RegFilePath As String = Application.StartupPath + "\CynoNor.License"
        If System.IO.File.Exists(RegFilePath) = False Then
            MeTitle = "深维超级邮箱搜索软件" + " V" + Application.ProductVersion + " [试用版] 可搜索任意网站、论坛、搜索引擎、商贸网等..."
            SoftRegTrue = False
            Exit Sub
        End If
        '----------------------读取注册文件
        Dim mmytxt As TxtClass = New TxtClass
        ClientCode = mmytxt.TextRead(RegFilePath).Trim
        Dim DalvaBexReg As RegClass = New RegClass
        Dim ReCode As String = DalvaBexReg.GetRegCode(S_DalvaBexPassWord, S_UserCode, S_UserKey, S_UserInt, S_KeyNum)
        ' The ReCode <> "" test keeps an empty license file from matching an empty computed code.
        If ReCode = ClientCode And ReCode <> "" Then
            MeTitle = "深维超级邮箱搜索软件" + " [正式版] V" + Application.ProductVersion + ""
            SoftRegTrue = True
            Exit Sub
        Else
            MeTitle = "深维超级邮箱搜索软件" + " V" + Application.ProductVersion + " [试用版] 可搜索任意网站、论坛、搜索引擎、商贸网等..."
            SoftRegTrue = False
        End If
    End Sub

    '--------------------加载网址导航
    Public Sub LoadSiteListXml()
        Try
            Dim xmlDoc As XmlDocument
            xmlDoc = New XmlDocument
            xmlDoc.Load(SiteList_FilePath)
            ' The node lists stay usable after xmlDoc is set to Nothing, because they still
            ' reference the loaded nodes.
            Sys_WebUrl = xmlDoc.SelectNodes("Doc/WebUrl")
            Sys_ListUrl = xmlDoc.SelectNodes("Doc/ListUrl")
            xmlDoc = Nothing
        Catch ex As Exception

        End Try
    End Sub
    '-----------------------------------------------------------写日志
    Public Sub WriteLog(ByVal URL As String)
        ' Does nothing unless IfSaveLog in Config.xml converted to True. If Log.txt is missing, it
        ' is first created empty. TextWrite then receives the current time, a space and the URL,
        ' with mode 1.
        On Error Resume Next
        If Sys_IfSaveLog = True Then
            Dim LogPath As String = Application.StartupPath & "\Log.txt"
            If System.IO.File.Exists(LogPath) = False Then
                System.IO.File.CreateText(LogPath).Close()
            End If
            Dim mmytxt As TxtClass = New TxtClass
            mmytxt.TextWrite(Now() & " " & URL, LogPath, 1)
        End If
    End Sub
    ''' <summary>
    ''' Reads the hosts file under the system directory and returns True when the text contains the
    ''' domain string anywhere.
    ''' </summary>
    Public Function CheckHosts() As Boolean
        Dim mmytxt As TxtClass = New TxtClass
        If InStr(mmytxt.TextRead(Environment.SystemDirectory + "\Drivers\Etc\hosts"), "dalvabex.com") > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    '------------------------------------------------中英文UNICODE HTML转换
    Public Function fmathtmlcode(ByVal str As String) As String
        On Error Resume Next
        Dim htmlcode As String
        htmlcode = str
        htmlcode = Replace(htmlcode, "&#64;", "@")
        htmlcode = Replace(htmlcode, "&#46;", ".")
        For s = 0 To Sys_ReCodeList.Count - 1
            htmlcode = Replace(htmlcode, Sys_ReCodeList.Item(s)("OldCode").InnerText, Sys_ReCodeList.Item(s)("NewCode").InnerText)
        Next
        Return htmlcode
    End Function

End Module
