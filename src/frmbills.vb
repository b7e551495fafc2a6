#Region "出货记录查询"
''' <summary>
''' Loads the distinct order numbers (单号) with their year, month and day from b_out for one shipping
''' unit (发货单位) into the table temp_recn, and moves a 1-based cursor, RowLine, over them. The
''' constructor fills the table first and stores strBmName only afterwards, so getDataSet works from
''' its argument and only Refresh reads the field.
''' </summary>
Public Class recn
    Public Sub New(ByVal bmName As String)
        MyBase.New()
        '初始化数据集
        getDataSet(bmName)
        strBmName = bmName
    End Sub
#Region "数据集处理"
    Private mycls As New sqlset
    Private objSqlcnn As New SqlClient.SqlConnection
    Private objSqlcmm As New SqlClient.SqlCommand
    Private objSqladp As New SqlClient.SqlDataAdapter
    Private objDs As New DataSet
    ''' <summary>
    ''' RowLine is a 1-based position in temp_recn, and 0 means no current row. The navigation
    ''' methods keep it between 0 and the row count, but the CurrentRow setter caps only the upper
    ''' end.
    ''' </summary>
    Private RowLine As Integer
    Private strBmName As String

    '将表内容放入数据集
    Public Sub getDataSet(ByVal bmName As String)
        ' The connection is closed first because ADO.NET rejects a change to ConnectionString
        ' while the connection is open.
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        ' DISTINCT applies to the order number and the three date parts together, so an order
        ' whose lines fall on two different days appears twice. Rows sort by date, then by order
        ' number, and only column 0 is read by GetText.
        Dim strQuery As String = "select DISTINCT 单号,YEAR(日期),MONTH(日期),DAY(日期) from b_out where 发货单位=@bmName ORDER BY YEAR(日期) ASC,MONTH(日期) ASC,DAY(日期) ASC,单号 ASC "
        objSqladp.SelectCommand = New SqlClient.SqlCommand(strQuery, objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@bmName", CObj(bmName))
        ' Fill adds rows into an existing table of the same name, so the old rows are cleared
        ' first to keep the count and the positions to this query alone.
        If Not objDs.Tables("temp_recn") Is Nothing Then
            objDs.Tables("temp_recn").Clear()
        End If
        objSqladp.Fill(objDs, "temp_recn")
        objSqlcnn.Close()
        ' After a load the cursor sits on the last row, which is the latest by the sort order, or
        ' on 0 when nothing matched.
        RowLine = objDs.Tables("temp_recn").Rows.Count
    End Sub

    '刷新数据集
    Public Sub Refresh()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        ' This is the same query as getDataSet, but it is bound to the stored strBmName instead of
        ' an argument.
        Dim strQuery As String = "select DISTINCT 单号,YEAR(日期),MONTH(日期),DAY(日期) from b_out where 发货单位=@bmName ORDER BY YEAR(日期) ASC,MONTH(日期) ASC,DAY(日期) ASC,单号 ASC "
        objSqladp.SelectCommand = New SqlClient.SqlCommand(strQuery, objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@bmName", CObj(strBmName))
        If Not objDs.Tables("temp_recn") Is Nothing Then
            objDs.Tables("temp_recn").Clear()
        End If
        objSqladp.Fill(objDs, "temp_recn")
        objSqlcnn.Close()
        ' Unlike getDataSet, this keeps the current position and lowers it only if the table
        ' shrank. For example, RowLine 10 with 7 rows after the refresh becomes 7, while RowLine 3
        ' stays 3.
        If RowLine > objDs.Tables("temp_recn").Rows.Count Then
            RowLine = objDs.Tables("temp_recn").Rows.Count
        End If
    End Sub

    '获得数据集的行数
    Public Function getRows() As Integer
        ' Returns 0 both when temp_recn has never been filled and when it is empty. Every bound
        ' check in the class goes through this function.
        Dim nRows As Integer = 0
        If Not objDs.Tables("temp_recn") Is Nothing Then
            If objDs.Tables("temp_recn").Rows.Count > 0 Then
                nRows = objDs.Tables("temp_recn").Rows.Count
            Else
                nRows = 0
            End If
        Else
            nRows = 0
        End If

        Return nRows
    End Function

    '获得数据集的行数
    Public ReadOnly Property RowCount() As Integer
        Get
            Return getRows()
        End Get
    End Property

    '获得或设置数据集的当前行数号
    Public Property CurrentRow() As Integer
        Get
            Return RowLine
        End Get
        Set(ByVal Value As Integer)
            ' Values above the row count are clamped to it: with 5 rows, setting 9 gives 5. Values
            ' at or below the count, including 0 or negatives, are stored as given.
            If Value <= getRows() Then
                RowLine = Value
            Else
                RowLine = getRows()
            End If
        End Set
    End Property
#End Region
#Region "数据浏览"
    '当前行跳转到下一行
    Public Sub NextRecord()
        ' Stops at the last row. On an empty set, 0 + 1 exceeds 0, so RowLine falls back to 0.
        RowLine = RowLine + 1
        If RowLine > getRows() Then
            RowLine = getRows()
        End If
    End Sub

    '当前行跳转到前一行
    Public Sub PreviousRecord()
        ' Floors at 1 when rows exist: RowLine 1 becomes 0 and is then reset to 1. With no rows it
        ' stays at 0.
        RowLine = RowLine - 1
        If RowLine <= 0 Then
            If getRows() > 0 Then
                RowLine = 1
            Else
                RowLine = 0
            End If
        End If
    End Sub

    '当前行是否为第一行
    Public ReadOnly Property Top() As Boolean
        Get
            ' Also true at position 0, so an empty set reports both Top and Bottom as true.
            If RowLine <= 1 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    '当前行是否为最后一行
    Public ReadOnly Property Bottom() As Boolean
        Get
            If RowLine >= getRows() Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    '获取单号字段的值
    Public Function GetText() As String
        Dim strName As String = ""
        If getRows() > 0 Then
            ' Converts the 1-based RowLine to the 0-based row index. Out-of-range positions, and
            ' an empty table, yield an empty string instead of an exception.
            If RowLine >= 1 And RowLine <= getRows() Then
                strName = objDs.Tables("temp_recn").Rows(RowLine - 1).Item(0).ToString.Trim
            End If
        End If
        Return strName
    End Function

    '获取单号字段的值
    Public ReadOnly Property Text() As String
        Get
            Return GetText()
        End Get
    End Property
#End Region

End Class
''' <summary>
''' Behaves the same way as recn, including the constructor order and the cursor rules, but reads
''' from b_bj. It keeps the table name temp_recn inside its own DataSet, so it does not clash with
''' recn.
''' </summary>
Public Class recnbj
    Public Sub New(ByVal bmName As String)
        MyBase.New()
        '初始化数据集
        getDataSet(bmName)
        strBmName = bmName
    End Sub
#Region "数据集处理"
    Private mycls As New sqlset
    Private objSqlcnn As New SqlClient.SqlConnection
    Private objSqlcmm As New SqlClient.SqlCommand
    Private objSqladp As New SqlClient.SqlDataAdapter
    Private objDs As New DataSet
    Private RowLine As Integer
    Private strBmName As String
    '将表内容放入数据集
    Public Sub getDataSet(ByVal bmName As String)
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        ' The query has the same shape as the one in recn but uses the b_bj table. DISTINCT again
        ' covers the order number and the date parts together.
        Dim strQuery As String = "select DISTINCT 单号,YEAR(日期),MONTH(日期),DAY(日期) from b_bj where 发货单位=@bmName ORDER BY YEAR(日期) ASC,MONTH(日期) ASC,DAY(日期) ASC,单号 ASC "
        objSqladp.SelectCommand = New SqlClient.SqlCommand(strQuery, objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@bmName", CObj(bmName))
        If Not objDs.Tables("temp_recn") Is Nothing Then
            objDs.Tables("temp_recn").Clear()
        End If
        objSqladp.Fill(objDs, "temp_recn")
        objSqlcnn.Close()
        RowLine = objDs.Tables("temp_recn").Rows.Count
    End Sub

    '刷新数据集
    Public Sub Refresh()
        If objSqlcnn.State = ConnectionState.Open Then
            objSqlcnn.Close()
        End If
        objSqlcnn.ConnectionString = mycls.SqlCnnTxt
        objSqlcnn.Open()

        Dim strQuery As String = "select DISTINCT 单号,YEAR(日期),MONTH(日期),DAY(日期) from b_bj where 发货单位=@bmName ORDER BY YEAR(日期) ASC,MONTH(日期) ASC,DAY(日期) ASC,单号 ASC "
        objSqladp.SelectCommand = New SqlClient.SqlCommand(strQuery, objSqlcnn)
        objSqladp.SelectCommand.Parameters.AddWithValue("@bmName", CObj(strBmName))
        If Not objDs.Tables("temp_recn") Is Nothing Then
            objDs.Tables("temp_recn").Clear()
        End If
        objSqladp.Fill(objDs, "temp_recn")
        objSqlcnn.Close()
        ' Keeps the current position and lowers it only when the refreshed table has fewer rows
        ' than RowLine.
        If RowLine > objDs.Tables("temp_recn").Rows.Count Then
            RowLine = objDs.Tables("temp_recn").Rows.Count
        End If
    End Sub

    '获得数据集的行数
    Public Function getRows() As Integer
        Dim nRows As Integer = 0
        If Not objDs.Tables("temp_recn") Is Nothing Then
            If objDs.Tables("temp_recn").Rows.Count > 0 Then
                nRows = objDs.Tables("temp_recn").Rows.Count
            Else
                nRows = 0
            End If
        Else
            nRows = 0
        End If

        Return nRows
    End Function

    '获得数据集的行数
    Public ReadOnly Property RowCount() As Integer
        Get
            Return getRows()
        End Get
    End Property

    '获得或设置数据集的当前行数号
    Public Property CurrentRow() As Integer
        Get
            Return RowLine
        End Get
        Set(ByVal Value As Integer)
            If Value <= getRows() Then
                RowLine = Value
            Else
                RowLine = getRows()
            End If
        End Set
    End Property
#End Region
#Region "数据浏览"
    '当前行跳转到下一行
    Public Sub NextRecord()
        RowLine = RowLine + 1
        If RowLine > getRows() Then
            RowLine = getRows()
        End If
    End Sub

    '当前行跳转到前一行
    Public Sub PreviousRecord()
        RowLine = RowLine - 1
        If RowLine <= 0 Then
            If getRows() > 0 Then
                RowLine = 1
            Else
                RowLine = 0
            End If
        End If
    End Sub

    '当前行是否为第一行
    Public ReadOnly Property Top() As Boolean
        Get
            If RowLine <= 1 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    '当前行是否为最后一行
    Public ReadOnly Property Bottom() As Boolean
        Get
            If RowLine >= getRows() Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    '获取单号字段的值
    Public Function GetText() As String
        Dim strName As String = ""
        If getRows() > 0 Then
            If RowLine >= 1 And RowLine <= getRows() Then
                strName = objDs.Tables("temp_recn").Rows(RowLine - 1).Item(0).ToString.Trim
            End If
        End If
        Return strName
    End Function

    '获取单号字段的值
    Public ReadOnly Property Text() As String
        Get
            Return GetText()
        End Get
    End Property
#End Region

End Class
#End Region
