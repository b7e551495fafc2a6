Namespace myQx.ElseMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class DelUser
	Public Shared Name As String = "删除用户"
	Public Shared SystemStr As String = "DelUser"
	Public Shared BZstr As String = "删除系统操作用户"
End Class
End Namespace
