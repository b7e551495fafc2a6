Namespace myQx.CustMang
''' <summary>
''' Right for deleting customer types: name, key string SystemStr, description.
''' </summary>
Public Class DelCustLui
	Public Shared Name As String = "删除客户类型"
	Public Shared SystemStr As String = "DelCustLui"
	Public Shared BZstr As String = "删除客户类型信息"
End Class
End Namespace
