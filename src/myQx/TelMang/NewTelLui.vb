Namespace myQx.TelMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewTelLui
	Public Shared Name As String = "新增电话记录类型"
	Public Shared SystemStr As String = "NewTelLui"
	Public Shared BZstr As String = "新增电话记录类型信息"
End Class
End Namespace
