Namespace myQx.ElseMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class MyLtdSet
	Public Shared Name As String = "本公司信息设置"
	Public Shared SystemStr As String = "MyLtdSet"
	Public Shared BZstr As String = "本公司信息设置，包括公司名称、电话、地址等"
End Class
End Namespace
