Namespace myQx.YeWuMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewYeWu
	Public Shared Name As String = "新增销售员"
	Public Shared SystemStr As String = "NewYeWu"
	Public Shared BZstr As String = "新增销售员／业务员"
End Class
End Namespace
