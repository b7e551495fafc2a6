Namespace myQx.ChanBaseMang
''' <summary>
''' Right for deleting product records: name, key string SystemStr, description.
''' </summary>
Public Class DelChanBase
	Public Shared Name As String = "删除产品信息"
	Public Shared SystemStr As String = "DelChanBase"
	Public Shared BZstr As String = "删除产品信息，包括产品类别、产品名称"
End Class
End Namespace
