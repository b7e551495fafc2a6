Namespace myQx.Bjmang
''' <summary>
''' Right for printing quotations: name, key string SystemStr, description.
''' </summary>
Public Class PrintBj
	Public Shared Name As String = "打印报价单"
	Public Shared SystemStr As String = "PrintBj"
	Public Shared BZstr As String = "打印报价单信息"
End Class
End Namespace
