Namespace myQx.OutMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class DelOut
	Public Shared Name As String = "删除销售单"
	Public Shared SystemStr As String = "DelOut"
	Public Shared BZstr As String = "删除销售单信息"
End Class
End Namespace
