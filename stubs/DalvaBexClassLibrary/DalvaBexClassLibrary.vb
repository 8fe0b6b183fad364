' Stand-in for the maker's DalvaBexClassLibrary, which can't be had here: only the members that
' ModMain and FrmData call. RegClass.GetRegCode stands for the registration server and always
' refuses, so no key exists and the program stays a trial (试用版).
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace DalvaBexClassLibrary

    Public Class TxtClass
        '读取文本文件
        Public Function TextRead(ByVal FilePath As String) As String
            Return File.ReadAllText(FilePath)
        End Function

        '写入一行，Mode 为 1 时追加
        Public Sub TextWrite(ByVal Text As String, ByVal FilePath As String, ByVal Mode As Integer)
            If Mode = 1 Then
                File.AppendAllText(FilePath, Text & vbCrLf)
            Else
                File.WriteAllText(FilePath, Text & vbCrLf)
            End If
        End Sub
    End Class

    Public Class RegClass
        '文本的 MD5
        Public Function GetMakeMD5(ByVal Text As String) As String
            Using md5 As MD5 = MD5.Create()
                Return BitConverter.ToString(md5.ComputeHash(Encoding.UTF8.GetBytes(Text))).Replace("-", "")
            End Using
        End Function

        '由本机和参数生成用户码，长度为 Length
        Public Function GetUserCode(ByVal PassWord As String, ByVal UserKey As String, ByVal UserInt As Integer, ByVal Length As Integer) As String
            Return GetMakeMD5(Environment.MachineName & PassWord & UserKey & UserInt).Substring(0, Length)
        End Function

        '注册服务器的替身：总是拒绝，返回空的注册码
        Public Function GetRegCode(ByVal PassWord As String, ByVal UserCode As String, ByVal UserKey As String, ByVal UserInt As Integer, ByVal KeyNum As Integer) As String
            Return ""
        End Function
    End Class

End Namespace
