Namespace myQx.CustMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewLtdCustLinkMan
	Public Shared Name As String = "新建公司联系人"
	Public Shared SystemStr As String = "NewLtdCustLinkMan"
	Public Shared BZstr As String = "新增公司客户的联系人"
End Class
End Namespace
