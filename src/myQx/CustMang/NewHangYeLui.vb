Namespace myQx.CustMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewHangYeLui
	Public Shared Name As String = "新建行业类型"
	Public Shared SystemStr As String = "NewHangYeLui"
	Public Shared BZstr As String = "新建行业类型信息"
End Class
End Namespace
