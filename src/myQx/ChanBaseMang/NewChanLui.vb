' Holds the shared display name, key and description for creating product categories.
Namespace myQx.ChanBaseMang
Public Class NewChanLui
	Public Shared Name As String = "新建产品类别"
	Public Shared SystemStr As String = "NewChanLui"
	Public Shared BZstr As String = "产品类别的建立"
End Class
End Namespace
