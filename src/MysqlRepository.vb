Imports cspModCommon
Imports MySql.Data.MySqlClient

''' <summary>
''' Shared helpers that query the grant tables through modCommon.myCon and grant or revoke
''' privileges for the 'pacs' and 'b2n' accounts; the two Exist functions read with MyReader and the
''' grant and revoke methods run statements with My_EXECUTE.
''' </summary>
Public Class MysqlRepository
    Public Shared Function ExistGrantInDb(user As String, db As String, Optional host As String = "%") As Boolean
        ' Reads the database-level grant table; each value is run through EscapeString before it
        ' goes inside the single quotes, so a user named O'Brien is sent as O\'Brien.
        Dim mySql =
            $"
SELECT 1 FROM db 
WHERE host = '{MySqlHelper.EscapeString(host)}' 
AND db = '{MySqlHelper.EscapeString(db)}' 
AND user = '{MySqlHelper.EscapeString(user)}' "
        Using myDr = modCommon.MyReader(modCommon.myCon, mySql, "mysql")
            ' The host is matched literally, so the default "%" finds only the wildcard-host row.
            Return myDr.Read()
        End Using
    End Function

    Public Shared Function ExistGrantInTables(user As String, db As String, tableName As String, Optional host As String = "%") As Boolean
        ' Same pattern as ExistGrantInDb, with table_name as one more exact-match column, so a
        ' grant on a different table of the same database gives False.
        Dim mySql =
            $"
SELECT 1 FROM tables_priv 
WHERE host = '{MySqlHelper.EscapeString(host)}' 
AND db = '{MySqlHelper.EscapeString(db)}' 
AND user = '{MySqlHelper.EscapeString(user)}'
AND table_name = '{MySqlHelper.EscapeString(tableName)}' "
        ' tables_priv holds only table-level grants, so an account with only database-level or
        ' global access gives False here.
        Using myDr = modCommon.MyReader(modCommon.myCon, mySql, "mysql")
            Return myDr.Read()
        End Using
    End Function

    ''' <summary>
    ''' REVOKE ALL ON cs2002.* removes only database-level privileges, so the per-table grants made
    ''' by GrantToPacsTables remain until RevokeAllFromPacsTables runs.
    ''' </summary>
    Public Shared Sub RevokeAllFromPacs()
        Try
            Dim mySql = "REVOKE ALL ON cs2002.* FROM 'pacs'@'%'"
            ' Any exception is discarded, so callers cannot tell whether the revoke ran.
            Call modCommon.My_EXECUTE(modCommon.myCon, mySql, modCommon.WSREC.DBDir)
        Catch
        End Try
    End Sub

    Public Shared Sub RevokeAllFromPacsTables()
        ' MySQL raises an error when a listed table has no grant for 'pacs'; nothing here catches
        ' it, so the exception reaches the caller and the statements after the failing one may not
        ' take effect.
        Dim mySql = "
REVOKE ALL ON cs2002.resordertab FROM 'pacs'@'%';
REVOKE ALL ON cs2002.resresulttab FROM 'pacs'@'%';
REVOKE ALL ON cs2002.orderqueue FROM 'pacs'@'%';
REVOKE ALL ON cs2002.reportqueue FROM 'pacs'@'%';
REVOKE ALL ON cs2002.mwl FROM 'pacs'@'%';
REVOKE ALL ON cs2002.reportwl FROM 'pacs'@'%';
REVOKE ALL ON cs2002.queuerecord FROM 'pacs'@'%';
REVOKE ALL ON cs2002.pacs_report FROM 'pacs'@'%';
REVOKE ALL ON cs2002.pacs FROM 'pacs'@'%';
REVOKE ALL ON cs2002.study FROM 'pacs'@'%';
REVOKE ALL ON cs2002.t_hl_exam FROM 'pacs'@'%';
REVOKE ALL ON cs2002.t_hl_report FROM 'pacs'@'%';
REVOKE ALL ON cs2002.rayinterface FROM 'pacs'@'%';
REVOKE ALL ON cs2002.histab FROM 'pacs'@'%';
REVOKE ALL ON cs2002.hisreadingtab FROM 'pacs'@'%';
REVOKE ALL ON cs2002.zettapacs FROM 'pacs'@'%';
REVOKE ALL ON cs2002.zettapacsreport FROM 'pacs'@'%';
REVOKE ALL ON cs2002.emtech FROM 'pacs'@'%';
REVOKE ALL ON cs2002.emtechreport FROM 'pacs'@'%';
REVOKE ALL ON cs2002.report_inviz FROM 'pacs'@'%';
REVOKE ALL ON cs2002.order_table FROM 'pacs'@'%';
REVOKE ALL ON cs2002.optic_input FROM 'pacs'@'%';
REVOKE ALL ON cs2002.hrpersontable2 FROM 'pacs'@'%';
REVOKE ALL ON cs2002.zhrt0010 FROM 'pacs'@'%';
REVOKE ALL ON cs2002.khealth_report FROM 'pacs'@'%';
REVOKE ALL ON cs2002.tb_hie_queue FROM 'pacs'@'%';
REVOKE ALL ON cs2002.tb_hie_up_table FROM 'pacs'@'%';
REVOKE ALL ON cs2002.tb_hie_fetch FROM 'pacs'@'%';
REVOKE ALL ON cs2002.optic_work FROM 'pacs'@'%';
REVOKE ALL ON cs2002.optometry FROM 'pacs'@'%';
REVOKE ALL ON cs2002.optometrylog FROM 'pacs'@'%';
REVOKE ALL ON cs2002.input FROM 'pacs'@'%';
REVOKE ALL ON cs2002.inputlog FROM 'pacs'@'%';"
        Call modCommon.My_EXECUTE(modCommon.myCon, mySql, "mysql")
    End Sub

    Public Shared Sub GrantToPacsTables()
        ' RevokeAllFromPacsTables revokes each table in this list, so keep the two lists
        ' in step.
        Dim tables = New List(Of String) From {"resordertab", "resresulttab", "orderqueue", "reportqueue", "mwl", "reportwl", "queuerecord", "pacs_report", "pacs", "study", "t_hl_exam", "t_hl_report", "rayinterface", "histab", "hisreadingtab", "zettapacs", "zettapacsreport", "emtech", "emtechreport", "report_inviz", "order_table", "hrpersontable2", "zhrt0010", "khealth_report", "tb_hie_queue", "tb_hie_up_table", "tb_hie_fetch", "optic_input", "optic_work", "optometry", "optometrylog", "input", "inputlog"}

        ' Each table name becomes one statement, for example "mwl" gives GRANT Select, Insert,
        ' Update, Delete, Alter, Create ON cs2002.mwl TO 'pacs'@'%' IDENTIFIED BY '...'; and the
        ' names go in unescaped because they come only from the fixed list above.
        Dim mySqls = New List(Of String)
        ' Each statement repeats the IDENTIFIED BY clause, so the 'pacs' password is set again
        ' with every table grant.
        Dim pacsPwd = MySqlHelper.EscapeString(My.Settings.PACS_PWD)
        tables.ForEach(Sub(table) mySqls.Add($"GRANT Select, Insert, Update, Delete, Alter, Create ON cs2002.{table} TO 'pacs'@'%' IDENTIFIED BY '{pacsPwd}';"))

        ' The 33 statements are joined with CRLF and sent in one My_EXECUTE call, in the same way
        ' as the single revoke string.
        Dim mySql = String.Join(vbCrLf, mySqls)
        Call modCommon.My_EXECUTE(modCommon.myCon, mySql, "mysql")
    End Sub

    ''' <summary>
    ''' Unlike GrantToPacsTables, this grants only Select, Insert, Update and Delete, and on one
    ''' table.
    ''' </summary>
    Friend Shared Sub GrantB2nTables()
        Try
            ' The table is created first because a table-level GRANT needs the table to exist.
            Call modCommon.TableCreate(modCommon.myCon, "", "b2n", "database_intrfc_work_tbl")
            Dim mySql = "
GRANT Select, Insert, Update, Delete ON b2n.database_intrfc_work_tbl TO 'b2n'@'%' IDENTIFIED BY '<B2N_PASSWORD>'; "
            ' The Try around both steps means a failure in TableCreate skips the GRANT, and any
            ' error in either step is discarded without a sign to the caller.
            Call modCommon.My_EXECUTE(modCommon.myCon, mySql, "mysql")
        Catch
        End Try
    End Sub
End Class
