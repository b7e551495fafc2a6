Namespace myQx.CustMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewInfCust
	Public Shared Name As String = "新建个人类型客户"
	Public Shared SystemStr As String = "NewInfCust"
	Public Shared BZstr As String = "个人类型客户的新建"
End Class
End Namespace
