Namespace myQx.CustMang
''' <summary>
''' Right for deleting industry types: name, key string SystemStr, description.
''' </summary>
Public Class DelHangYeLui
	Public Shared Name As String = "删除行业类型"
	Public Shared SystemStr As String = "DelHangYeLui"
	Public Shared BZstr As String = "删除行业类型信息"
End Class
End Namespace
