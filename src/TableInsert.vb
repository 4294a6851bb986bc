' Sets MySQL account privileges over myCon. GRANTUpdate grants full rights to csuser and root at
' both hosts, then conditionally adds lab, b2n and pacs grants, each gated by an existence check
' so repeat runs skip ones already present.
Imports cspModCommon

Friend Class TableInsert

    Private ReadOnly brValuesList As New List(Of String)
    Private ReadOnly labSiteValuesList As New List(Of String)

    ''' <summary>
    ''' Nothing becomes empty; backslashes are doubled before quotes, so a\ becomes a\\ and O'Brien
    ''' becomes O''Brien inside a single-quoted literal.
    ''' </summary>
    Private Shared Function EscapeSqlValue(value As String) As String
        Return If(value, "").Replace("\", "\\").Replace("'", "''")
    End Function

    Private Function MySqlUserExists(user As String) As Boolean
        Dim safeUser As String = EscapeSqlValue(user)
        Dim SQL As String =
            $"
  SELECT 1 FROM user
  WHERE (host = '%' OR host = 'localhost')
  AND user = '{safeUser}'"

        Using dt As DataTable = My_SELECT(myCon, SQL, "mysql")
            ' Host plus user is the key of MySQL's user table, so at most two rows match; true
            ' only when both hosts have the account.
            Return dt.Rows.Count = 2
        End Using
    End Function

    Friend Sub GRANTUpdate()
        Dim pwd As String = EscapeSqlValue(My.Settings.DB_PWD)
        Dim SQL As String =
            $"
  GRANT ALL PRIVILEGES ON *.* TO 'csuser'@'localhost' IDENTIFIED BY '{pwd}' WITH GRANT OPTION; 
  GRANT ALL PRIVILEGES ON *.* TO 'csuser'@'%' IDENTIFIED BY '{pwd}' WITH GRANT OPTION;
  GRANT ALL PRIVILEGES ON *.* TO 'root'@'localhost' IDENTIFIED BY '{pwd}' WITH GRANT OPTION;
  GRANT ALL PRIVILEGES ON *.* TO 'root'@'%' IDENTIFIED BY '{pwd}' WITH GRANT OPTION;"

        My_EXECUTE(myCon, SQL, WSREC.DBDir)

        ' Lab grants run whenever either host lacks the lab account.
        If MySqlUserExists("lab") = False Then
            Dim labPwd As String = EscapeSqlValue(My.Settings.LAB_PWD)
            SQL =
            $"
  GRANT Select, Insert, Update, Delete, Alter, Create, Drop ON cs2002.* TO 'lab'@'%' IDENTIFIED BY '{labPwd}';
  GRANT Select, Insert, Update, Delete, Alter, Create, Drop ON cs2002.* TO 'lab'@'localhost' IDENTIFIED BY '{labPwd}';"
            My_EXECUTE(myCon, SQL, WSREC.DBDir)
        End If


        '#HL7DB
        If MysqlRepository.ExistGrantInDb("b2n", "b2n") = False Then
            SQL =
                "
  GRANT Select ON b2n.* TO 'b2n'@'%' IDENTIFIED BY 'b2n';"
            My_EXECUTE(myCon, SQL, WSREC.DBDir)
        End If
        If MysqlRepository.ExistGrantInTables("b2n", "b2n", "database_intrfc_work_tbl", "%") = False Then
            MysqlRepository.GrantB2nTables()
        End If

        ' Revoke runs only if pacs has a cs2002 grant but no mwl table grant.
        If MysqlRepository.ExistGrantInDb("pacs", "cs2002", "%") AndAlso MysqlRepository.ExistGrantInTables("pacs", "cs2002", "mwl", "%") = False Then
            MysqlRepository.RevokeAllFromPacs()
        End If

        If MysqlRepository.ExistGrantInTables("pacs", "cs2002", "tb_hie_fetch", "%") = False Then
            MysqlRepository.GrantToPacsTables()
        End If
    End Sub


End Class
