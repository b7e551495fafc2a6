Namespace myQx.Bjmang
''' <summary>
''' Right for new quotations: name, key string SystemStr, description.
''' </summary>
Public Class NewBj
	Public Shared Name As String = "新报价单"
	Public Shared SystemStr As String = "NewBj"
	Public Shared BZstr As String = "新报价单信息"
End Class
End Namespace
