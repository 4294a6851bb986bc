' Reclassifies program rows in the pronew table by a hanbang value and marks a few rows hidden,
' with a one-time marker kept in baselist. HanbangRightChk looks up the 'setpronew' marker,
' inserts it when none is found and returns False in that case, True otherwise.
' ChgProNewWithHanbang walks three fixed lists of (pro_seq, pro_code, pro_index) keys and issues
' one UPDATE per key. Its first pass writes pro_hanbang, its second sets pro_dismenu to '1', and
' its third resets pro_hanbang to '0' for the index-0 rows.
Imports cspModCommon.modCommon

Public Class clsProNewChg

    ''' <summary>
    ''' Returns False only on the call that creates the marker; any later call finds the row and
    ''' returns True. The marker is read and written with the 'cs2002' argument, while the pronew
    ''' updates below pass WSREC.DBDir instead.
    ''' </summary>
    Public Function HanbangRightChk() As Boolean
        Dim sQuery As String = " SELECT bl_code FROM baselist WHERE bl_gubun = 'setpronew' "
        Dim strTmp As String = DpQueryFirst(Of String)(myCon, sQuery, WSREC.DBDir, "cs2002")
        ' The insert branch runs only when the lookup gives Nothing; a found row with any bl_code
        ' value skips it and returns True.
        If strTmp Is Nothing AndAlso strTmp <> "1" Then
            sQuery = " INSERT INTO baselist (bl_gubun, bl_code, bl_myung, bl_user) 
               VALUES ('setpronew', '1', '양한방프로그램구분', @bl_user ) "
            ' bl_user is bound as a parameter holding the current user's ID.
            DpExecute(myCon, sQuery, New With {.bl_user = CurrentUserRecord.ID}, "cs2002")
            Return False
        End If
        Return True
    End Function

    Public Sub ChgProNewWithHanbang()
        Dim sQuery As String

        ' Each tuple is (pro_seq, pro_code, pro_index), matched against those three columns by the
        ' UPDATE at PROCESS. A key that no check below names is written with hanbang 1, for
        ' example (2, "C0C0000004", 2) or (5, "F0F0000002", 2).
        Dim oCodeWithHanbang As (Integer, String, Integer)() =
            {(2, "C0C0000002", 2), (2, "C0C0000003", 2), (2, "C0C0000004", 2), (2, "C0C0000005", 2),
             (2, "C0C0000006", 2), (2, "C0C0000007", 2), (2, "C0C0000009", 2), (2, "C0C0000010", 2),
             (2, "C0C0000011", 2), (2, "C0C0000014", 2), (2, "C0C0000016", 2), (2, "C0C0000018", 2),
             (2, "C0C0000022", 2), (2, "C0C0000025", 2), (2, "K0K2000002", 2), (3, "D0D0000002", 2),
             (3, "D0DA000010", 2),
             (4, "E0E0000005", 2),
             (5, "F0F0000002", 2), (5, "F0F0000003", 2), (5, "F0F0000004", 2), (5, "F0F0000005", 2),
             (5, "F0F0000006", 2), (5, "F0F0000007", 2), (5, "F0F0000008", 2), (5, "F0F0000012", 2),
             (5, "F0F0000013", 2), (5, "F0F0000017", 2), (5, "F0F0000019", 2), (5, "F0F0000020", 2),
             (5, "F0F0000077", 2), (5, "F0F0000100", 2),
             (6, "G0G0000006", 2),
             (7, "H0H0000002", 2), (7, "H0H0000004", 2), (7, "H0H0000005", 2), (7, "H0H0000006", 2),
             (7, "H0H0000007", 2), (7, "H0H0000009", 2), (7, "H0H0000038", 2), (7, "H0H0000039", 2),
             (7, "H0H0000040", 2), (7, "H0H1000002", 2), (7, "H0H1000004", 2), (7, "H0H3000002", 2),
             (7, "H0H2000002", 2), (7, "H0H4000002", 2), (7, "H0H4000005", 2), (7, "H0H5000002", 2),
             (7, "H0H1000001", 1), (7, "H0H2000001", 1), (7, "H0H3000001", 1), (7, "H0H4000001", 1),
             (9, "J0J1000001", 1), (9, "J0J2000001", 1), (9, "J0J3000001", 1),
             (9, "J0J1000002", 2), (9, "J0J1000003", 2), (9, "J0J1000004", 2), (9, "J0J1000008", 2),
             (9, "J0J1000009", 2), (9, "J0J1000010", 2), (9, "J0J1000020", 2), (9, "J0J1000021", 2),
             (9, "J0J1000022", 2), (9, "J0J1000023", 2), (9, "J0J1000024", 2), (9, "J0J1000025", 2),
             (9, "J0J1000026", 2), (9, "J0J1000027", 2), (9, "J0J2000002", 2), (9, "J0J2000003", 2),
             (9, "J0J2000004", 2), (9, "J0J2000005", 2), (9, "J0J2000006", 2), (9, "J0J2000007", 2),
             (9, "J0J2000008", 2), (9, "J0J2000009", 2), (9, "J0J2000010", 2), (9, "J0J2000020", 2),
             (9, "J0J2000021", 2), (9, "J0J2000023", 2), (9, "J0J2000024", 2), (9, "J0J2000025", 2),
             (9, "J0J2000026", 2), (9, "J0J2000027", 2), (9, "J0J3000002", 2), (9, "J0J3000003", 2),
             (9, "J0J3000004", 2), (9, "J0J3000005", 2),
             (10, "K0K2000001", 1), (10, "K0K3000001", 1), (10, "K0K0000002", 2),
             (10, "K0K0000003", 2), (10, "K0K0000004", 2), (10, "K0K0000006", 2),
             (10, "K0K2000002", 2), (10, "K0K2000005", 2), (10, "K0K0000013", 2),
             (10, "K0K0000014", 2), (10, "K0K0000007", 2), (10, "K0K0000008", 2),
             (10, "K0K0000018", 2)}

        For Each i In oCodeWithHanbang
            '양한방 프로그램 대상
            Dim iHanbang As Integer = 1

            ' Checks are tried in order and the first full match jumps to PROCESS, so each key
            ' gets exactly one value; a key that meets a seq and index condition but is not in
            ' that code list falls through to the next check.
            If i.Item1 = 2 AndAlso i.Item3 = 2 Then
                If i.Item2 = "C0C0000002" OrElse
                        i.Item2 = "C0C0000003" OrElse
                        i.Item2 = "C0C0000005" OrElse
                        i.Item2 = "C0C0000006" OrElse
                        i.Item2 = "C0C0000007" OrElse
                        i.Item2 = "C0C0000009" OrElse
                        i.Item2 = "C0C0000010" OrElse
                        i.Item2 = "C0C0000011" OrElse
                        i.Item2 = "C0C0000016" OrElse
                        i.Item2 = "C0C0000018" OrElse
                        i.Item2 = "K0K2000002" Then

                    '양한방 공통 프로그램 대상
                    iHanbang = 0

                    GoTo PROCESS
                End If
            End If

            If i.Item1 = 3 AndAlso i.Item3 = 2 Then
                If i.Item2 = "D0DA000010" Then
                    '양한방 공통 프로그램 대상
                    iHanbang = 0

                    GoTo PROCESS
                End If
            End If

            If i.Item1 = 5 AndAlso i.Item3 = 2 Then
                If i.Item2 = "F0F0000012" Then
                    '양한방 공통 프로그램 대상
                    iHanbang = 0
                    GoTo PROCESS
                End If
            End If

            If i.Item1 = 7 AndAlso i.Item3 = 2 Then
                '양한방 공통 프로그램 대상
                If i.Item2 = "H0H0000002" OrElse
                        i.Item2 = "H0H0000004" OrElse
                        i.Item2 = "H0H0000005" OrElse
                        i.Item2 = "H0H0000006" OrElse
                        i.Item2 = "H0H0000007" OrElse
                        i.Item2 = "H0H0000009" OrElse
                        i.Item2 = "H0H0000038" OrElse
                        i.Item2 = "H0H4000002" OrElse
                        i.Item2 = "H0H4000005" OrElse
                        i.Item2 = "H0H5000002" Then

                    iHanbang = 0
                    GoTo PROCESS
                End If
            End If

            ' All four seq-7 rows at index 1 in the array are in this list, so each of them gets
            ' 0.
            If i.Item1 = 7 AndAlso i.Item3 = 1 Then
                If i.Item2 = "H0H1000001" OrElse
                        i.Item2 = "H0H2000001" OrElse
                        i.Item2 = "H0H3000001" OrElse
                        i.Item2 = "H0H4000001" Then

                    iHanbang = 0

                    GoTo PROCESS
                End If
            End If

            '양방위주프로그램 - 2:한방위주프로그램, 0:양방한방공통프로그램
            If i.Item1 = 7 AndAlso i.Item3 = 2 Then
                ' Same seq 7 / index 2 condition as the earlier block, so only codes absent from
                ' that list reach here; (7, "H0H1000004", 2) is such a code and gets 2.
                If i.Item2 = "H0H1000004" Then

                    iHanbang = 2

                    GoTo PROCESS
                End If
            End If

            If i.Item1 = 9 AndAlso i.Item3 = 1 Then
                If i.Item2 = "J0J1000001" OrElse
                   i.Item2 = "J0J2000001" OrElse
                   i.Item2 = "J0J3000001" Then

                    iHanbang = 0

                    GoTo PROCESS
                End If
            End If

            If i.Item1 = 9 AndAlso i.Item3 = 2 Then
                If i.Item2 = "J0J2000004" OrElse
                   i.Item2 = "J0J3000002" OrElse
                   i.Item2 = "J0J3000003" OrElse
                   i.Item2 = "J0J3000004" OrElse
                   i.Item2 = "J0J3000005" Then

                    iHanbang = 0

                    GoTo PROCESS
                End If


            End If

            '양방위주프로그램 - 2:한방위주프로그램, 0:양방한방공통프로그램
            If i.Item1 = 9 AndAlso i.Item3 = 2 Then

                ' Codes here get 2; (9, "J0J1000002", 2) is in neither seq-9 index-2 list and
                ' stays 1.
                If i.Item2 = "J0J1000008" OrElse
                     i.Item2 = "J0J1000009" OrElse
                     i.Item2 = "J0J1000010" OrElse
                     i.Item2 = "J0J2000020" OrElse
                     i.Item2 = "J0J2000021" OrElse
                     i.Item2 = "J0J2000022" OrElse
                     i.Item2 = "J0J2000023" OrElse
                     i.Item2 = "J0J2000024" OrElse
                     i.Item2 = "J0J2000025" OrElse
                     i.Item2 = "J0J2000026" OrElse
                     i.Item2 = "J0J2000027" Then

                    iHanbang = 2
                    GoTo PROCESS

                End If

            End If

            If i.Item1 = 10 AndAlso i.Item3 = 1 Then
                If i.Item2 = "K0K2000001" Then

                    iHanbang = 0

                    GoTo PROCESS
                End If
            End If

            If i.Item1 = 10 AndAlso i.Item3 = 2 Then
                If i.Item2 = "K0K0000002" OrElse
                        i.Item2 = "K0K0000006" OrElse
                        i.Item2 = "K0K2000002" OrElse
                        i.Item2 = "K0K2000005" OrElse
                        i.Item2 = "K0K0000013" OrElse
                        i.Item2 = "K0K0000014" OrElse
                        i.Item2 = "K0K0000007" OrElse
                        i.Item2 = "K0K0000008" Then

                    iHanbang = 0

                    GoTo PROCESS
                End If
            End If

            ' Only seq 10 / index 2 codes that the previous block did not match get here: (10,
            ' "K0K0000004", 2) gets 2, while (10, "K0K0000003", 2) and (10, "K0K0000018", 2) match
            ' nothing and stay 1.
            If i.Item1 = 10 AndAlso i.Item3 = 2 Then
                If i.Item2 = "K0K0000004" Then

                    iHanbang = 2

                    GoTo PROCESS
                End If
            End If

' Matched and unmatched keys both reach this label, so one UPDATE runs per tuple.
PROCESS:
            ' iHanbang is an Integer put straight into the SQL text and can only be 0, 1 or 2
            ' here; the key columns go in as parameters. Rows whose pro_dismenu is already '1'
            ' keep their hanbang value.
            sQuery = $" UPDATE pronew SET pro_hanbang = {iHanbang}
    WHERE pro_seq = @pro_seq 
           AND pro_code = @code 
           AND pro_index = @pro_index 
           AND pro_dismenu <> '1'"

            ' A tuple with no matching pronew row updates nothing.
            DpExecute(myCon, sQuery, New With {.pro_seq = i.Item1, .code = i.Item2, .pro_index = i.Item3}, WSREC.DBDir)
        Next


        ' This pass runs after the hanbang pass, so (2, "C0C0000022", 2) and (2, "C0C0000025", 2),
        ' which are also in the first array, still get pro_hanbang written in this call unless
        ' already flagged; once flagged, the guarded hanbang updates skip them.
        Dim oCodeDismenu As (Integer, String, Integer)() =
            {(2, "C0C0000022", 2),
             (2, "C0C0000025", 2),
             (3, "D0D0000005", 2),
             (9, "J0J2000022", 2)}

        For Each i In oCodeDismenu
            '사업자등록관리 > 기본사항
            sQuery = " UPDATE pronew SET pro_dismenu = '1'
              WHERE pro_seq = @pro_seq
              AND pro_code = @code
              AND pro_index = @pro_index "
            DpExecute(myCon, sQuery, New With {.pro_seq = i.Item1, .code = i.Item2, .pro_index = i.Item3}, WSREC.DBDir)
        Next

        ' One index-0 key for each seq from 1 to 12 except 8, each reset to hanbang '0' under the
        ' same pro_dismenu guard.
        Dim oHanbangNull As (Integer, String, Integer)() =
            {(1, "B0B0000001", 0),
             (2, "C0C0000001", 0),
             (3, "D0D0000001", 0),
             (4, "E0E0000001", 0),
             (5, "F0F0000001", 0),
             (6, "G0G0000001", 0),
             (7, "H0H0000001", 0),
             (9, "J0J0000001", 0),
             (10, "K0K0000001", 0),
             (11, "L0L0000001", 0),
             (12, "M0M0000001", 0)}
        For Each j In oHanbangNull

            sQuery = "  UPDATE pronew SET pro_hanbang = '0'
    WHERE pro_seq = @pro_seq 
           AND pro_code = @code 
           AND pro_index = @pro_index 
           AND pro_dismenu <> '1'"
            DpExecute(myCon, sQuery, New With {.pro_seq = j.Item1, .code = j.Item2, .pro_index = j.Item3}, WSREC.DBDir)
        Next

    End Sub

End Class
