Namespace myQx.OutMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class DelFKFS
	Public Shared Name As String = "删除付款方式"
	Public Shared SystemStr As String = "DelFKFS"
	Public Shared BZstr As String = "删除付款方式信息"
End Class
End Namespace
