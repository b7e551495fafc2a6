Namespace myQx.OutMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class PrintOut
	Public Shared Name As String = "打印销售单"
	Public Shared SystemStr As String = "PrintOut"
	Public Shared BZstr As String = "打印销售单信息"
End Class
End Namespace
