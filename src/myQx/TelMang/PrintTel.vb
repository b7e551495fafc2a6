Namespace myQx.TelMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class PrintTel
	Public Shared Name As String = "打印电话记录单"
	Public Shared SystemStr As String = "PrintTel"
	Public Shared BZstr As String = "打印电话记录单信息"
End Class
End Namespace
