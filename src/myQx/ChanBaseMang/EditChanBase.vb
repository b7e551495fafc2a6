Namespace myQx.ChanBaseMang
''' <summary>
''' Right for editing product names: name, key string SystemStr, description.
''' </summary>
Public Class EditChanBase
	Public Shared Name As String = "修改产品名称"
	Public Shared SystemStr As String = "EditChanBase"
	Public Shared BZstr As String = "产品名称的编辑、修改"
End Class
End Namespace
