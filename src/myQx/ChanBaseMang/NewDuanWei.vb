Namespace myQx.ChanBaseMang
''' <summary>
''' Right for adding units of measure: name, key, description.
''' </summary>
Public Class NewDuanWei
	Public Shared Name As String = "新增计量单位"
	Public Shared SystemStr As String = "NewDuanWei"
	Public Shared BZstr As String = "新增计量单位信息"
End Class
End Namespace
