Namespace myQx.CustMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewCustArea
	Public Shared Name As String = "新建客户所属区域"
	Public Shared SystemStr As String = "NewCustArea"
	Public Shared BZstr As String = "新建客户所属区域信息"
End Class
End Namespace
