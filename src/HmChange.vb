' Runs one-off corrections of a code field chosen by an InDate value. Insert makes a regular pass
' and, when WSREC.HanbangYn is set, a second pass over the "h"-prefixed tables. In each pass the
' shared table-name fields are set before any query runs. Each correction selects rows whose
' ys_hmcode differs from its target, then writes the target into the ys, yj and (in the regular
' pass) suga tables.
Imports cspModCommon.modCommon

Class HmChange
    ''' <summary>
    ''' Set by Insert for each pass and read by SetTableName and Insert_20210708, so it must be
    ''' assigned before either runs.
    ''' </summary>
    Private hanbang As Boolean
    Private ysTbl, jkTbl, yjTbl, suTbl As String
    Public Structure Model
        Public ysCode, yCode As String
        Sub New(dR As DataRow)
            ysCode = Trim(dR!ys_code & "")
            yCode = Trim(dR!jk_ycode & "")
        End Sub
    End Structure
    ''' <summary>
    ''' When hanbang is True each name gets an "h" prefix, e.g. ys becomes hys and suga becomes
    ''' hsuga.
    ''' </summary>
    Private Sub SetTableName()
        ysTbl = If(hanbang, "hys", "ys")
        jkTbl = If(hanbang, "hjk", "jk")
        yjTbl = If(hanbang, "hyj", "yj")
        suTbl = If(hanbang, "hsuga", "suga")
    End Sub
    Enum InDate
        d_20210708 = 1
        d_20220303
    End Enum
    Friend Sub Insert(inDate As HmChange.InDate)
        For Each han In {False, True}
            hanbang = han
            ' The True pass is skipped unless WSREC.HanbangYn is set, so only the regular tables
            ' may be touched.
            If hanbang AndAlso Not WSREC.HanbangYn Then Continue For
            SetTableName()

            Select Case inDate
                Case HmChange.InDate.d_20210708
                    Call Insert_20210708()

                Case HmChange.InDate.d_20220303
                    ' The 20220303 correction runs only in the regular pass.
                    If Not hanbang Then
                        Call hmChange20220303()
                    End If
                Case Else
            End Select
        Next
    End Sub

    Private Sub Insert_20210708()
        Dim selQry As String = $" 
SELECT DISTINCT ys_code, jk_ycode FROM {ysTbl}, {jkTbl} 
WHERE ys_code = jk_code 
AND (( jk_ycode IN ( 'AH361', 'AH362', 'AH363', 'AH364', 'AH313', 'AH314' ) AND ys_hmcode <> '0157' ) 
OR ( jk_ycode IN ( 'AH333', 'AH334', 'AH343', 'AH344' ) AND ys_hmcode <> '0158' )) 
ORDER BY ys_code ASC "

        Dim selDt As DataTable = My_SELECT(myCon, selQry, WSREC.DBDir)
        If selDt.Rows.Count = 0 Then Exit Sub

        For Each dR As DataRow In selDt.Rows
            Dim ysCode As String = Trim(dR!ys_code & "")
            Dim ycode As String = Trim(dR!jk_ycode & "")

            Dim hmCode As String
            ' AH343 maps to 0158 and AH361 to 0157, matching the SELECT's pairing, so rows already
            ' holding their target code are never selected.
            Select Case UCase(ycode)
                Case "AH333", "AH334", "AH343", "AH344"
                    hmCode = "0158"
                Case Else
                    hmCode = "0157"
            End Select

            selQry = $" 
UPDATE {ysTbl} SET 
  ys_hmcode = '{hmCode}' 
WHERE ys_code = '{ysCode}'; 

UPDATE {yjTbl} SET
  ys_hcode = '{Left(hmCode, 2)}'
, ys_mcode = '{Mid(hmCode, 3, 2)}'
WHERE ys_code = '{ysCode}'; "

            ' The suga table is keyed by jk_ycode, not ys_code, and is updated only in the regular
            ' pass.
            If Not hanbang Then selQry &= $"
UPDATE {suTbl} SET
  su_hcode = '{Left(hmCode, 2)}'
, su_mcode = '{Mid(hmCode, 3, 2)}'
WHERE su_code = '{ycode}'; "

            My_EXECUTE(myCon, selQry, WSREC.DBDir)

        Next
        selDt.Dispose()
    End Sub
    Private Sub hmChange20220303(Optional tHanbang As Boolean = False)
        Dim selQry As String = $" 
SELECT DISTINCT ys_code, jk_ycode FROM {ysTbl}, {jkTbl} 
WHERE ys_code = jk_code 
AND ( jk_ycode IN ( 'AH317', 'AH318' ) AND ys_hmcode <> '0159' ) 
ORDER BY ys_code ASC "

        Dim selDt As DataTable = My_SELECT(myCon, selQry, WSREC.DBDir)
        If selDt.Rows.Count = 0 Then Exit Sub

        For Each dR As DataRow In selDt.Rows
            Dim ysCode As String = Trim(dR!ys_code & "")
            Dim ycode As String = Trim(dR!jk_ycode & "")
            Dim hmCode As String = "0159"
            selQry = $"
UPDATE {ysTbl} SET 
ys_hmcode = '{hmCode}' 
WHERE ys_code = '{ysCode}'; 

UPDATE {yjTbl} SET 
ys_hcode = '{Left(hmCode, 2)}', 
ys_mcode = '{Mid(hmCode, 3, 2)}' 
WHERE ys_code = '{ysCode}'; "

            ' Insert passes no argument, so tHanbang is False there and the suga update is always
            ' appended.
            If Not tHanbang Then
                selQry &= $" 
UPDATE {suTbl} SET 
su_hcode = '{Left(hmCode, 2)}', 
su_mcode = '{Mid(hmCode, 3, 2)}' 
WHERE su_code = '{ycode}'; "
            End If

            My_EXECUTE(myCon, selQry, WSREC.DBDir)

        Next
    End Sub
End Class
