Namespace myQx.ElseMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NoAuto
	Public Shared Name As String = "编号自动生成设置"
	Public Shared SystemStr As String = "NoAuto"
	Public Shared BZstr As String = "是否能修改编号自动生成的权限"
End Class
End Namespace
