Namespace myQx.ElseMang
''' <summary>
''' Holds three shared strings, read without an instance; SystemStr repeats the class name.
''' </summary>
Public Class NewBM
	Public Shared Name As String = "新增本公司部门"
	Public Shared SystemStr As String = "NewBM"
	Public Shared BZstr As String = "新增本公司部门设置，包括部门名称、电话等"
End Class
End Namespace
