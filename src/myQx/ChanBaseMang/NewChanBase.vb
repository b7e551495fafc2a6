Namespace myQx.ChanBaseMang
''' <summary>
''' Right for creating product names: name, key string SystemStr, description.
''' </summary>
Public Class NewChanBase
	Public Shared Name As String = "新建产品名称"
	Public Shared SystemStr As String = "NewChanBase"
	Public Shared BZstr As String = "产品名称的建立"
End Class
End Namespace
