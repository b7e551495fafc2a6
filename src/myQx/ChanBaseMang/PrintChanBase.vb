Namespace myQx.ChanBaseMang
''' <summary>
''' Right for product report printing: name, key string SystemStr, description.
''' </summary>
Public Class PrintChanBase
	Public Shared Name As String = "产品报表打印"
	Public Shared SystemStr As String = "PrintChanBase"
	Public Shared BZstr As String = "产品报表查看、打印"
End Class
End Namespace
