Namespace myQx.LogMang
''' <summary>
''' Shared strings, read without an instance; Name and BZstr hold identical text.
''' </summary>
Public Class ReadLog
	Public Shared Name As String = "操作日志查看"
	Public Shared SystemStr As String = "ReadLog"
	Public Shared BZstr As String = "操作日志查看"
End Class
End Namespace
