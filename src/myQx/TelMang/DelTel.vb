Namespace myQx.TelMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class DelTel
	Public Shared Name As String = "删除电话记录单"
	Public Shared SystemStr As String = "DelTel"
	Public Shared BZstr As String = "删除电话记录单信息"
End Class
End Namespace
