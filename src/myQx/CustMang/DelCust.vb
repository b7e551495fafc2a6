Namespace myQx.CustMang
''' <summary>
''' Right for deleting customers and contacts: name, key, description.
''' </summary>
Public Class DelCust
	Public Shared Name As String = "删除客户信息"
	Public Shared SystemStr As String = "DelCust"
	Public Shared BZstr As String = "删除客户信息，包括公司客户、个人客户、联系人"
End Class
End Namespace
