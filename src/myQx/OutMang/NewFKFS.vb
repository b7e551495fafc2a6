Namespace myQx.OutMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewFKFS
	Public Shared Name As String = "新增付款方式"
	Public Shared SystemStr As String = "NewFKFS"
	Public Shared BZstr As String = "新增付款方式信息"
End Class
End Namespace
