''.NET Framework 3.5 以降で「MidB」or「LeftB」を実現する
''インスタンス化を行わないクラスをVB.NETで作成する

Public Class VBStrings

    'stTargetで指定した文字列の先頭から、バッファの大きさをiByteSizeで指定したstring値を返す
    Public Shared Function LeftB(ByVal stTarget As String, ByVal iByteSize As Integer) As String
        ' Delegates to the three-argument MidB from byte 1. Counts are UTF-16 bytes, two per
        ' character, so LeftB("AB", 2) returns "A".
        Return MidB(stTarget, 1, iByteSize)
    End Function

    'stTargetで指定した文字列のiStartの位置から末尾までのstring値を返す
    Public Shared Function MidB(ByVal stTarget As String, ByVal iStart As Integer) As String
        Dim enc As System.Text.Encoding = System.Text.Encoding.Unicode
        Dim bufOrg As Byte() = enc.GetBytes(stTarget)
        ' iStart is a 1-based byte position, so it becomes offset iStart - 1, and the count runs
        ' to the end. For "ABC" (6 bytes) with iStart 3, that is offset 2 and count 4, giving
        ' "BC".
        Return enc.GetString(bufOrg, iStart - 1, bufOrg.Length - iStart + 1)
    End Function

    'stTargetで指定した文字列のiStartの位置からバッファの大きさをiByteSizeで指定したstring値を返す
    Public Shared Function MidB(ByVal stTarget As String, ByVal iStart As Integer, ByVal iByteSize As Integer) As String
        Dim enc As System.Text.Encoding = System.Text.Encoding.Unicode
        Dim bufOrg As Byte() = enc.GetBytes(stTarget)
        Return enc.GetString(bufOrg, iStart - 1, iByteSize)
    End Function

    'stTargetで指定した文字列の末尾からバッファの大きさをiByteSizeで指定したstring値を返す
    Public Shared Function RightB(ByVal stTarget As String, ByVal iByteSize As Integer) As String
        Dim enc As System.Text.Encoding = System.Text.Encoding.Unicode
        Dim bufOrg As Byte() = enc.GetBytes(stTarget)
        ' The offset is the byte length minus iByteSize. For "ABC" with 4, that is offset 2,
        ' giving "BC".
        Return enc.GetString(bufOrg, bufOrg.Length - iByteSize, iByteSize)
    End Function

End Class
