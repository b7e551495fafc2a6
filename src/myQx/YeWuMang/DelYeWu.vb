Namespace myQx.YeWuMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class DelYeWu
	Public Shared Name As String = "删除销售员"
	Public Shared SystemStr As String = "DelYeWu"
	Public Shared BZstr As String = "删除销售员／业务员"
End Class
End Namespace
