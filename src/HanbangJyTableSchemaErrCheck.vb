' Removes broken monthly jy tables from up to three client databases. The constructor builds the
' list of database names from setup flags and the list of table names from the current month
' through December. DropTables then asks information_schema for tables in those lists that have
' exactly 126 columns. It checks each match for a zero TABLE_ROWS value and drops only those
' tables. If either list is empty, nothing is queried.
Imports cspModCommon
Imports MySql.Data.MySqlClient

Class HanbangJyTableSchemaErrCheck
    Private ReadOnly databaseList As New List(Of String)
    Private ReadOnly jyTblList As New List(Of String)

    Sub New()
        SetDBList()
        SetTblList()
    End Sub

    ''' <summary>
    ''' Neither list can be empty here, so the IN clauses in GetErrTableList always hold real names.
    ''' </summary>
    Friend Sub DropTables()
        If _
            (databaseList.Count = 0) OrElse
            (jyTblList.Count = 0) Then Exit Sub

        Dim errTableList = GetErrTableList()

        If errTableList.Count = 0 Then Exit Sub

        For Each schema In errTableList
            If IsRowCountZero(schema) Then
                DropTable(schema)
            End If
        Next
    End Sub

    Private Sub SetDBList()
        ' Each of the three slots whose kSetup11 flag is "Y" adds MisDir plus the slot number
        ' padded to two digits; for example, slot 2 gives the suffix "02".
        For I = 1 To 3
            If modCommon.WKSREC(I).kSetup11 = "Y" Then
                Me.databaseList.Add(modCommon.WSREC.MisDir & I.ToString("00"))
            End If
        Next
    End Sub

    Private Sub SetTblList()
        ' 현재 년월
        Dim ListStartDate = DateTime.Now

        ' 1월 될 때 까지 
        Do
            Me.jyTblList.Add(String.Format("jy{0:yyyyMM}", ListStartDate))

            ' 한달 뒤
            ListStartDate = ListStartDate.AddMonths(1)
        Loop Until ListStartDate.Month = 1
    End Sub

    Private Function IsRowCountZero(s As Schema) As Boolean
        ' The result stays False when information_schema returns no row, so a table that is not
        ' found is never dropped.
        IsRowCountZero = False
        Const B = "mysql"
        Dim M = $"
SELECT TABLE_ROWS FROM information_schema.tables
WHERE table_schema = '{MySqlHelper.EscapeString(s.database)}' AND table_name = '{MySqlHelper.EscapeString(s.table)}' "

        With modCommon.My_SELECT(modCommon.myCon, M, B)
            If .Rows.Count > 0 Then
                IsRowCountZero = (.Rows(0)("TABLE_ROWS") = 0)
            End If
            .Dispose()
        End With
    End Function

    Private Sub DropTable(s As Schema)
        Const B = "mysql"
        ' Backticks inside the names are doubled so that each name stays one quoted identifier. IF
        ' EXISTS keeps the statement from failing if the table is already gone.
        Dim M = $"DROP TABLE IF EXISTS `{s.database.Replace("`", "``")}`.`{s.table.Replace("`", "``")}`"
        modCommon.My_EXECUTE(modCommon.myCon, M, B)
    End Sub

    ' 컬럼 수가 126인 한방 진료테이블 목록 구하기
    Private Function GetErrTableList() As List(Of Schema)
        GetErrTableList = New List(Of Schema)

        Const B = "mysql"
        ' Every list value is escaped before Join puts it between quotes. The grouping counts
        ' columns per table, so each table with 126 columns produces exactly one row.
        Dim M = $"
SELECT table_schema, table_name, count(1) columncount FROM information_schema.columns
where table_schema IN ('{Join(databaseList.Select(Function(x) MySqlHelper.EscapeString(x)).ToArray(), "', '")}') AND table_name IN ('{Join(jyTblList.Select(Function(x) MySqlHelper.EscapeString(x)).ToArray(), "', '")}')
GROUP BY table_schema, table_name
HAVING columncount = 126"

        With modCommon.My_SELECT(modCommon.myCon, M, B)
            If .Rows.Count > 0 Then
                For Each dR As DataRow In .Rows
                    GetErrTableList.Add(New Schema(dR))
                Next
            End If
            .Dispose()
        End With
    End Function

    ''' <summary>
    ''' Pairs a schema name with a table name, both read from the table_schema and table_name
    ''' columns of the column-count query.
    ''' </summary>
    Private Structure Schema
        Dim database As String
        Dim table As String

        Sub New(dR As DataRow)
            database = dR("table_schema")
            table = dR("table_name")
        End Sub
    End Structure
End Class
