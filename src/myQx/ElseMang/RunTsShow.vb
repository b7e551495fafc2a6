Namespace myQx.ElseMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class RunTsShow
	Public Shared Name As String = "运行提醒小精灵"
	Public Shared SystemStr As String = "RunTsShow"
	Public Shared BZstr As String = "是否能运行提醒小精灵"
End Class
End Namespace
