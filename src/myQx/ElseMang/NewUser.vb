Namespace myQx.ElseMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewUser
	Public Shared Name As String = "新增用户"
	Public Shared SystemStr As String = "NewUser"
	Public Shared BZstr As String = "新增系统操作用户"
End Class
End Namespace
