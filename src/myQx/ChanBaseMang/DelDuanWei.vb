Namespace myQx.ChanBaseMang
''' <summary>
''' Right for deleting units of measure: name, key, description.
''' </summary>
Public Class DelDuanWei
	Public Shared Name As String = "删除计量单位"
	Public Shared SystemStr As String = "DelDuanWei"
	Public Shared BZstr As String = "删除计量单位信息"
End Class
End Namespace
