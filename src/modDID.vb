' Holds one port-name string that any code in this assembly can read or set.
Option Strict Off
Option Explicit On

Friend Module modDID

    Public mstrPortName As String       ' ポート名称

End Module
