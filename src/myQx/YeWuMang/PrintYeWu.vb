Namespace myQx.YeWuMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class PrintYeWu
	Public Shared Name As String = "打印销售员信息"
	Public Shared SystemStr As String = "PrintYeWu"
	Public Shared BZstr As String = "打印销售员／业务员信息"
End Class
End Namespace
