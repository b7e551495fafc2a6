Namespace myQx.ElseMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class QxSet
	Public Shared Name As String = "用户权限设置"
	Public Shared SystemStr As String = "QxSet"
	Public Shared BZstr As String = "是否能设置系统操作用户的权限"
End Class
End Namespace
