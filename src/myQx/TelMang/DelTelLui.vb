Namespace myQx.TelMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class DelTelLui
	Public Shared Name As String = "删除电话记录类型"
	Public Shared SystemStr As String = "DelTelLui"
	Public Shared BZstr As String = "删除电话记录类型信息"
End Class
End Namespace
