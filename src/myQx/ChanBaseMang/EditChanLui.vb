Namespace myQx.ChanBaseMang
''' <summary>
''' Right for editing product categories: name, key string SystemStr, description.
''' </summary>
Public Class EditChanLui
	Public Shared Name As String = "修改产品类别"
	Public Shared SystemStr As String = "EditChanLui"
	Public Shared BZstr As String = "产品类别的编辑、修改"
End Class
End Namespace
