Namespace myQx.CustMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewCustLui
	Public Shared Name As String = "新建客户类型"
	Public Shared SystemStr As String = "NewCustLui"
	Public Shared BZstr As String = "新建客户类型信息"
End Class
End Namespace
