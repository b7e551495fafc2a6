Namespace myQx.Bjmang
''' <summary>
''' Right for deleting quotations: name, key string SystemStr, description.
''' </summary>
Public Class DelBj
	Public Shared Name As String = "删除报价单"
	Public Shared SystemStr As String = "DelBj"
	Public Shared BZstr As String = "删除报价单信息"
End Class
End Namespace
