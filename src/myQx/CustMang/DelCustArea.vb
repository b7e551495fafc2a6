Namespace myQx.CustMang
''' <summary>
''' Right for deleting customer areas: name, key string SystemStr, description.
''' </summary>
Public Class DelCustArea
	Public Shared Name As String = "删除客户所属区域"
	Public Shared SystemStr As String = "DelCustArea"
	Public Shared BZstr As String = "删除客户所属区域信息"
End Class
End Namespace
