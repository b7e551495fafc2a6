''' <summary>
''' Holds shared program state: the current login name, department name and number, a connection
''' string, a set of integer length settings, and an imported ReadPhysicalDrive function from
''' reg.dll.
''' </summary>
Module Module1
	Public SystemLoginName As String = "admin" '用来存放当前登陆的用户名
	Public SystemBM As String = "生产部" '用来存放登陆的部门名称
	Public SystemBMNO As String = "01" '用来存放登陆的部门编号
	Public qxsetUserName As String = "NO"

	Public txtSqlCnnString As String
	Public LtdNoLong As Integer = 5
	Public infNoLong As Integer = 5
	Public linkmanNoLong As Integer = 5
	Public baseNolong As Integer = 5
	Public luibaseLong As Integer = 5
	Public UserLong As Integer = 3
	Public popNoLong As Integer = 3
	Public bmNoLong As Integer = 2
	Declare Function ReadPhysicalDrive Lib "reg.dll" Alias "ReadPhysicalDrive" () As String
End Module
