Namespace myQx.Bjmang
''' <summary>
''' Right for editing quotations: name, key string SystemStr, description.
''' </summary>
Public Class EditBj
	Public Shared Name As String = "修改报价单"
	Public Shared SystemStr As String = "EditBj"
	Public Shared BZstr As String = "修改报价单信息"
End Class
End Namespace
