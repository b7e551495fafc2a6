Namespace myQx.ElseMang
''' <summary>
''' Shared strings, read without an instance; Name and BZstr hold identical text.
''' </summary>
Public Class DelBM
	Public Shared Name As String = "删除本公司部门"
	Public Shared SystemStr As String = "DelBM"
	Public Shared BZstr As String = "删除本公司部门"
End Class
End Namespace
