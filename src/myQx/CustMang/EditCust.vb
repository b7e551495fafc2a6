Namespace myQx.CustMang
''' <summary>
''' Right for editing customers: name, key string SystemStr, and description.
''' </summary>
Public Class EditCust
	Public Shared Name As String = "编辑客户信息"
	Public Shared SystemStr As String = "EditCust"
	Public Shared BZstr As String = "编辑客户信息，包括公司客户、个人客户"
End Class
End Namespace
