Namespace myQx.CustMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewLtdCust
	Public Shared Name As String = "新建公司类型客户"
	Public Shared SystemStr As String = "NewLtdCust"
	Public Shared BZstr As String = "公司类型客户的新建"
End Class
End Namespace
