Namespace myQx.OutMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class EditOut
	Public Shared Name As String = "修改销售单"
	Public Shared SystemStr As String = "EditOut"
	Public Shared BZstr As String = "修改销售单信息"
End Class
End Namespace
