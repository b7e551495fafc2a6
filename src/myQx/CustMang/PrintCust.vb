Namespace myQx.CustMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class PrintCust
	Public Shared Name As String = "打印客户信息"
	Public Shared SystemStr As String = "PrintCust"
	Public Shared BZstr As String = "打印客户信息，包括公司客户、个人客户的报表打印"
End Class
End Namespace
