Namespace myQx.OutMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewOut
	Public Shared Name As String = "新销售单"
	Public Shared SystemStr As String = "NewOut"
	Public Shared BZstr As String = "新销售单信息"
End Class
End Namespace
