' Validates one claim-entry record, held in aryData and read through the idx… positions, in three
' passes: recipient fields, application-form fields one by one, and cross-field rules between form
' fields. Each function appends Japanese messages to shared lists (aryJksErrMsg, arySssErrMsg,
' aryKanErrMsg) and keeps going, so one record can collect many messages. A function returns False
' only when an exception was caught and shown in a message box; a record with errors still returns
' True, so the lists are the real result. No function clears a list, so messages from earlier
' calls stay until something else removes them. Months are five-character era-year-month strings
' (one era digit, two year digits, two month digits), and birth dates add two day digits; date
' limits come from strToriGYM through the two fields below.
Option Explicit On

Module mdlErrCheck

    ''' <summary>
    ''' Month after the handling month, made by numeric addition on strToriGYM and held as a string;
    ''' e.g. 30512 + 1 gives 30513. A month of 13 is rolled into January of the next year by the
    ''' first two functions. It is computed once, when the module's fields are initialized, so later
    ''' changes to strToriGYM are not seen here, and the rollover, once done, holds for every later
    ''' call.
    ''' </summary>
    Dim strTempToriatukaiJigetu As String = strToriGYM + 1                                      ' 取扱年月の翌月を保持する
    ''' <summary>
    ''' Same month one year earlier, e.g. 30512 − 100 gives 30412. Sinseisyo_Kanren_Check rejects
    ''' claim months at or below it. Like the field above, it is fixed when the module is
    ''' initialized.
    ''' </summary>
    Dim strTempToriatukaiKyonen As String = strToriGYM - 100

#Region "受給者項目チェック"
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''     受給者項目チェック(入力時) </summary>
    ''' <param name="aryData">
    '''     受給者項目データ </param>
    ''' <returns>
    '''     チェック結果(True:正常 / False:異常) </returns>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function Jyukyusya_Komoku_Check(ByVal aryData As Object) As Boolean

        Dim intSicyoNo As Integer

        '翌月が13月の場合は、翌年の1月にする
        If strTempToriatukaiJigetu.Substring(3, 2) = "13" Then
            ' Worked example: 30513 + 100 = 30613, then − 12 = 30601. Because the field is shared
            ' and changed in place, only the first call that finds 13 changes it; later calls see
            ' 30601 and skip this step. This runs before the Try, so a value shorter than five
            ' characters makes Substring throw to the caller.
            strTempToriatukaiJigetu = strTempToriatukaiJigetu + 100
            strTempToriatukaiJigetu = strTempToriatukaiJigetu - 12
        End If

        Dim strModName As String = "(Jyukyusya_Komoku_Check)"

        ' Every check below appends to aryJksErrMsg and continues, so the later checks still run
        ' when an earlier one fails.
        Try
            '-- 【受給者番号】
            '----------------------------------
            '-- 必須チェック
            '-- 数値チェック
            '-- 桁数（バイト数）チェック
            '-- マスタ存在チェック
            '----------------------------------
            If aryData(idxJyukyusyaNo).ToString().Trim(Space(1)) = "" Then
                aryJksErrMsg.Add("【受給者番号】 受給者番号を入力してください。")
            Else

                '-- [1]   項目: 受給者番号
                '-- [1.1] 数値項目チェック
                If Not IsNumeric(aryData(idxJyukyusyaNo)) Then
                    '-- [1.1] NG 
                    aryJksErrMsg.Add("【受給者番号】 数値を入力してください。")
                Else
                    '-- [1.1] OK 
                    '-- [1.2] 桁数（バイト数）チェック
                    If aryData(idxJyukyusyaNo).ToString().Length <> 11 Then
                        '-- 1.2 NG (桁数が１１桁ではない)
                        aryJksErrMsg.Add("【受給者番号】 桁数が11桁ではありません。")
                    Else
                        '-- 1.2 OK (桁数は１１桁)
                        '-- [1.3] マスタ存在チェック
                        intSicyoNo = CInt(aryData(idxJyukyusyaNo).ToString().Substring(0, 2))
                        ' Accepted codes are 1, 2, 4 through 10, 63, 74, 77 and 79 through 83. For
                        ' example, a number starting 01 gives CInt("01") = 1 and passes, while one
                        ' starting 03 gives 3 and is rejected.
                        Select Case intSicyoNo

                            Case 1, 2, 4 To 10, 63, 74, 77, 79 To 83
                                '-- OK

                            Case Else
                                '-- NG
                                aryJksErrMsg.Add("【受給者番号】 市町村番号が存在しません。")

                        End Select
                    End If
                End If
            End If


            '-- 【性別】
            '----------------------------------
            '-- 値チェック
            '----------------------------------
            If aryData(idxSex).ToString.Trim(Space(1)) <> "" And aryData(idxSex) <> "1" And aryData(idxSex) <> "2" Then
                aryJksErrMsg.Add("【性別】 性別を確認してください。")
            End If


            '-- 【生年月日】
            '----------------------------------
            '-- 必須チェック
            '-- 数値チェック
            '-- 桁数（バイト数）チェック
            '----------------------------------

            If aryData(idxBirth).ToString.Length <> 7 Then
                aryJksErrMsg.Add("【生年月日】 生年月日を正しく入力してください。")
            Else
                If Not IsNumeric(aryData(idxBirth)) Then
                    aryJksErrMsg.Add("【生年月日】 数値を入力してください。")
                Else
                    ' The era digit may not be 0 and may not sort after strToriG.
                    If aryData(idxBirth).ToString.Substring(0, 1).Trim("0") = "" Or aryData(idxBirth).ToString.Substring(0, 1) > strToriG Then
                        aryJksErrMsg.Add("【生年月日】 年号を確認してください。")
                    Else
                        If Not IsNumeric(aryData(idxBirth).ToString.Substring(0, 1).Trim("0").Trim(Space(1))) Then
                            aryJksErrMsg.Add("【生年月日】 年号を確認してください。")
                        ElseIf aryData(idxBirth).ToString.Substring(1, 2).Trim("0") = "" Then
                            aryJksErrMsg.Add("【生年月日】 年を確認してください。")
                        Else
                            If aryData(idxBirth).ToString.Substring(3, 2).Trim("0") = "" Or CInt(aryData(idxBirth).ToString.Substring(3, 2)) > 12 Then
                                aryJksErrMsg.Add("【生年月日】 月を確認してください。")
                            Else
                                Dim intDay As Integer

                                ' Days in the month. February allows 29 with no leap-year test, so
                                ' 3050229 passes for every year.
                                Select Case aryData(idxBirth).ToString.Substring(3, 2)

                                    Case "01", "03", "05", "07", "08", "10", "12"
                                        intDay = 31

                                    Case "04", "06", "09", "11"
                                        intDay = 30

                                    Case "02"
                                        intDay = 29

                                    Case Else
                                        aryJksErrMsg.Add("【生年月日】 月を確認して下さい。")

                                End Select

                                ' Day 00 is rejected.
                                If aryData(idxBirth).ToString.Substring(5, 2).Trim("0") = "" Then
                                    aryJksErrMsg.Add("【生年月日】 日を確認して下さい。")
                                ElseIf Not IsNumeric(aryData(idxBirth).ToString.Substring(5, 2).Trim("0").Trim(Space(1))) Then
                                    aryJksErrMsg.Add("【生年月日】 日を確認してください。")
                                ElseIf CInt(aryData(idxBirth).ToString.Substring(5, 2)) > intDay Then
                                    aryJksErrMsg.Add("【生年月日】 日を確認して下さい。")
                                ElseIf aryData(idxBirth) >= strTempToriatukaiJigetu & "01" Then
                                    aryJksErrMsg.Add("【生年月日】 取扱年月以前のデータを入力してください。")
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            '-- 【受給資格者氏名（漢字）】
            '----------------------------------
            '-- 全半角チェック →画面で対応
            '-- ※姓と名の間は全角スペースをいれてもらう
            '----------------------------------
            If aryData(idxNameKanji).ToString.IndexOf(" ") > 0 Then
                ' Fires only when the first half-width space is immediately followed by a second
                ' one. A single half-width space between surname and given name passes, as does one
                ' at the end.
                If Mid(aryData(idxNameKanji), aryData(idxNameKanji).ToString.IndexOf(" ") + 2, 1) = " " Then
                    aryJksErrMsg.Add("【受給資格者氏名（漢字）】 受給資格者氏名（漢字）の姓と名の間のスペースは全角スペースを入力してください。")
                End If
            End If

            '-- 【保険者番号】
            '----------------------------------
            '-- 必須チェック
            '-- 数値チェック
            '----------------------------------
            If aryData(idxHokensyaNo).ToString.Trim("0").Trim(Space(1)) = "" Then
                aryJksErrMsg.Add("【保険者番号】 保険者番号を入力してください。")
            Else
                If Not IsNumeric(aryData(idxHokensyaNo)) Then
                    aryJksErrMsg.Add("【保険者番号】 数値を入力してください。")
                End If
            End If


            '-- 【被保険者証 番号】
            '----------------------------------
            '-- 必須チェック
            '----------------------------------
            If aryData(idxHihoNo).Trim(Space(1)) = "" Then
                aryJksErrMsg.Add("【被保険者証 番号】 被保険者証番号を入力してください。")
            End If

        Catch ex As Exception
            ' Any exception, such as Substring past the end of a short value, is shown with the
            ' function name as caption and turns the result into False. Checks after the failing
            ' one do not run.
            MessageBox.Show(ex.Message, strModName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' True only means no exception occurred; failed checks are reported through aryJksErrMsg
        ' alone.
        Return True

    End Function
#End Region

#Region "申請書項目チェック"
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''     申請書項目チェック </summary>
    ''' <param name="aryData">
    '''     申請書項目データ </param>
    ''' <returns>
    '''     チェック結果(True:正常 / False:異常) </returns>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function Sinseisyo_Komoku_Check(ByVal aryData As Object) As Boolean

        '【項目】　               【必須】　【数字】　【桁】
        '                                              全桁 可変
        '1.取扱年月　　　　　　　　○　　　○
        '2.診療年月　　　　　　　　○　　　○
        '3.給付割合　　　　　　　　○　　　○
        '4.入外区分　　　　　　　　○　　　○
        '5.被保区分　　　　　　　　○　　　○
        '6.長期区分　　　　　　　　○　　　○
        '7.本人家族区分　　　　　　○　　　○
        '8.診療科コード　　　　　　　　　　○
        '9.日数　　　　　　　　　　○　　　○
        '10.点数　　　　　　　　　　○　　　○
        '11.一部負担金　　　　　　　○　　　○
        '12.第一公費　法別番号　　 　　○　　　　
        '13.第一公費　日数　　　　 　　○　　　　
        '14.第一公費　点数　　　　 　　○　　　　
        '15.第一公費　患者負担額　  　　○　　　　
        '16.第二公費　法別番号　  　　　○　　　　
        '17.第二公費　日数　　　　　　　○　　　　
        '18.第二公費　点数　　　　　　　○　　　　
        '19.第二公費　患者負担額　　　　○　　　　
        '20.食事　回数　　　　　　　　　　　　　　　　○　　　○
        '21.食事　療養費　　　　　　　　○　　　○
        '22.食事　標準負担額　　　　　　○　　　○
        '23.第一公費食事　回数　 　  　　　○　　　○
        '24.第一公費食事　療養費　　　　○　　　○
        '25.第一公費食事　標準負担額　　○　　　○
        '26.第二公費食事　回数　　 　　　　○　　　○
        '27.第二公費食事　療養費　　　　○　　　○
        '28.第二公費食事　標準負担額　　○　　　○

        '翌月が13月の場合は、翌年の1月にする
        If strTempToriatukaiJigetu.Substring(3, 2) = "13" Then
            ' Same rollover on the same shared field as in Jyukyusya_Komoku_Check, so whichever
            ' function runs first applies it.
            strTempToriatukaiJigetu = strTempToriatukaiJigetu + 100
            strTempToriatukaiJigetu = strTempToriatukaiJigetu - 12
        End If

        Dim strModName As String = "(Sinseisyo_Komoku_Check)"

        Dim intDT As Integer

        Try

            ' Mid gives what there is of the month digits, so a blank or short handling month
            ' reaches the required check below instead of throwing.
            If Mid(aryData(idxToriatukai), 4, 2) = "01" Or Mid(aryData(idxToriatukai), 4, 2) = "03" Or Mid(aryData(idxToriatukai), 4, 2) = "05" Or Mid(aryData(idxToriatukai), 4, 2) = "07" Or Mid(aryData(idxToriatukai), 4, 2) = "08" Or Mid(aryData(idxToriatukai), 4, 2) = "10" Or Mid(aryData(idxToriatukai), 4, 2) = "12" Then
                intDT = 31
            ElseIf Mid(aryData(idxToriatukai), 4, 2) = "04" Or Mid(aryData(idxToriatukai), 4, 2) = "06" Or Mid(aryData(idxToriatukai), 4, 2) = "09" Or Mid(aryData(idxToriatukai), 4, 2) = "11" Then
                intDT = 30
            ElseIf Mid(aryData(idxToriatukai), 4, 2) = "02" Then
                intDT = 29
            Else
                ' The lookup reads the month part of the handling month. A value outside 01–12
                ' adds its message to aryKanErrMsg, the list Sinseisyo_Kanren_Check fills, and the
                ' message is labelled as the claim month.
                aryKanErrMsg.Add("【診療年月】 診療年月を確認して下さい。")
            End If

            '項目１　取扱年月チェック
            If aryData(idxToriatukai).trim("0").trim(Space(1)) = "" Then
                arySssErrMsg.Add("【取扱年月】 取扱年月を入力してください。")
            Else
                If Not IsNumeric(aryData(idxToriatukai)) Then
                    arySssErrMsg.Add("【取扱年月】 数値を入力してください。")
                End If
            End If

            '項目２　診療年月チェック
            If aryData(idxSinryogetu).trim("0").trim(Space(1)) = "" Then
                arySssErrMsg.Add("【診療年月】 診療年月を入力してください。")
            Else
                If Not IsNumeric(aryData(idxSinryogetu)) Then
                    arySssErrMsg.Add("【診療年月】 数値を入力してください。")
                ElseIf aryData(idxSinryogetu).ToString.Length <> 5 Then
                    arySssErrMsg.Add("【診療年月】 5桁で入力してください。")
                ElseIf aryData(idxSinryogetu).ToString.Substring(0, 1).Trim("0") = "" Or aryData(idxSinryogetu).ToString.Substring(0, 1) > strToriG Then
                    aryJksErrMsg.Add("【診療年月】 年号を確認してください。")
                ElseIf aryData(idxSinryogetu).ToString.Substring(1, 2).Trim("0") = "" Then
                    aryJksErrMsg.Add("【診療年月】 年を確認してください。")
                ElseIf aryData(idxSinryogetu).ToString.Substring(3, 2).Trim("0") = "" Or CInt(aryData(idxSinryogetu).ToString.Substring(3, 2)) > 12 Then
                    aryJksErrMsg.Add("【診療年月】 月を確認してください。")
                End If
            End If

            '項目３　給付割合チェック
            If aryData(idxKyufu).trim(Space(1)) = "" Then
                ' Benefit ratio must be exactly "07", "08" or "09", so a single digit such as "7"
                ' is rejected.
                arySssErrMsg.Add("【給付割合】 給付割合を入力してください。")
            ElseIf aryData(idxKyufu).trim(Space(1)) <> "" And aryData(idxKyufu) <> "07" And aryData(idxKyufu) <> "08" And aryData(idxKyufu) <> "09" Then
                arySssErrMsg.Add("【給付割合】 給付割合は07～09を入力してください。")
            End If

            '項目４　入外区分チェック
            If aryData(idxNyugai).trim(Space(1)) = "" Then
                arySssErrMsg.Add("【入外区分】 入外区分を入力してください。")
            ElseIf aryData(idxNyugai).trim(Space(1)) <> "" And aryData(idxNyugai) <> "1" And aryData(idxNyugai) <> "2" Then
                arySssErrMsg.Add("【入外区分】 入外区分を確認してください。")
            End If

            '項目５　被保区分チェック
            If aryData(idxHiho).trim(Space(1)) = "" Then
                ' Accepts 0, 1 or 2.
                arySssErrMsg.Add("【被保区分】 被保区分を入力してください。")
            ElseIf aryData(idxHiho).trim(Space(1)) <> "" And aryData(idxHiho) <> "0" And aryData(idxHiho) <> "1" And aryData(idxHiho) <> "2" Then
                arySssErrMsg.Add("【被保区分】 被保区分は1か2を入力してください。")
            End If

            '項目６　長期区分チェック
            If aryData(idxCyoki).trim(Space(1)) = "" Then
                arySssErrMsg.Add("【長期区分】 長期区分を入力してください。")
            ElseIf aryData(idxCyoki).trim(Space(1)) <> "" And aryData(idxCyoki) <> "0" And aryData(idxCyoki) <> "1" Then
                arySssErrMsg.Add("【長期区分】 長期区分は0か1を入力してください。")
            End If

            '項目７　本人家族区分チェック
            If aryData(idxHonnin).trim(Space(1)) = "" Then
                ' Accepts 0, 1 or 2.
                arySssErrMsg.Add("【本人家族区分】 本人家族区分を入力してください。")
            ElseIf aryData(idxHonnin).trim(Space(1)) <> "" And aryData(idxHonnin) <> "0" And aryData(idxHonnin) <> "1" And aryData(idxHonnin) <> "2" Then
                arySssErrMsg.Add("【本人家族区分】 本人家族区分は1か2を入力してください。")
            End If

            '項目８　診療科コードチェック
            If aryData(idxSinryoka).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxSinryoka)) Then
                    arySssErrMsg.Add("【診療科コード】 診療科コードを確認してください。")
                Else
                    If aryData(idxSinryoka).ToString.Length <> 2 Then
                        arySssErrMsg.Add("【診療科コード】 診療科コードは2桁で入力してください。")
                    End If
                End If
            End If

            '項目９　日数チェック
            If aryData(idxNissu).trim(Space(1)) = "" Then
                arySssErrMsg.Add("【日数】 診療実日数を入力してください。")
            Else
                If Not IsNumeric(aryData(idxNissu)) Then
                    arySssErrMsg.Add("【日数】 数値を入力してください。")
                End If
            End If

            '項目１０　点数チェック
            If aryData(idxTensu).trim(Space(1)) = "" Then
                ' Points are required, numeric, non-zero and whole. "000" equals 0 in the
                ' late-bound comparison and is rejected, and "12.5" is caught by InStr, whose
                ' non-zero position counts as True.
                arySssErrMsg.Add("【点数】 点数を入力してください。")
            Else
                If Not IsNumeric(aryData(idxTensu)) Then
                    arySssErrMsg.Add("【点数】 数値を入力してください。")
                ElseIf aryData(idxTensu) = 0 Then
                    arySssErrMsg.Add("【点数】 オールゼロは無効です。")
                ElseIf InStr(aryData(idxTensu), ".") Then
                    arySssErrMsg.Add("【点数】 小数点はいれずに入力してください。")
                End If
            End If

            '項目１１　一部負担金チェック
            If aryData(idxIchibufutan).trim(Space(1)) = "" Then
                ' The one-part burden must be numeric and non-zero, but unlike points it may
                ' contain a decimal point.
                arySssErrMsg.Add("【一部負担金】 一部負担金を入力してください。")
            Else
                If Not IsNumeric(aryData(idxIchibufutan)) Then
                    arySssErrMsg.Add("【一部負担金】 数値を入力してください。")
                ElseIf aryData(idxIchibufutan) = 0 Then
                    arySssErrMsg.Add("【一部負担金】 オールゼロは無効です。")
                End If
            End If

            '項目１２　第一公費法別番号チェック
            If aryData(idxKouhi1HoubetuNo).trim(Space(1)) <> "" Then
                ' Items 12 through 28 are optional: blank passes, and anything else must pass
                ' IsNumeric, which also lets signs and decimal points through.
                If Not IsNumeric(aryData(idxKouhi1HoubetuNo)) Then
                    arySssErrMsg.Add("【第一公費　法別番号】 項目を確認してください。")
                End If
            End If

            '項目１３　第一公費日数
            If aryData(idxKouhi1Nissu).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouhi1Nissu)) Then
                    arySssErrMsg.Add("【第一公費　日数】 項目を確認してください。")
                End If
            End If

            '項目１４　第一公費点数チェック
            If aryData(idxKouhi1Tensu).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouhi1Tensu)) Then
                    arySssErrMsg.Add("【第一公費　点数】 項目を確認してください。")
                End If
            End If

            '項目１５　第一公費患者負担額チェック
            If aryData(idxKouhi1Futan).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouhi1Futan)) Then
                    arySssErrMsg.Add("【第一公費　患者負担額】 項目を確認してください。")
                End If
            End If

            '項目１６　第二公費法別番号チェック
            If aryData(idxKouhi2HoubetuNo).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouhi2HoubetuNo)) Then
                    arySssErrMsg.Add("【第二公費　法別番号】 項目を確認してください。")
                End If
            End If

            '項目１７　第二公費日数
            If aryData(idxKouhi2Nissu).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouhi2Nissu)) Then
                    arySssErrMsg.Add("【第二公費　日数】 項目を確認してください。")
                End If
            End If

            '項目１８　第二公費点数チェック
            If aryData(idxKouhi2Tensu).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouhi2Tensu)) Then
                    arySssErrMsg.Add("【第二公費　点数】 項目を確認してください。")
                End If
            End If

            '項目１９　第二公費患者負担額チェック
            If aryData(idxKouhi2Futan).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouhi2Futan)) Then
                    arySssErrMsg.Add("【第二公費　患者負担額】 項目を確認してください。")
                End If
            End If

            '項目２０　食事回数チェック
            If aryData(idxSyokuKai).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxSyokuKai)) Then
                    arySssErrMsg.Add("【食事　回数】 項目を確認してください。")
                End If
            End If
            '項目２１　食事療養費チェック
            If aryData(idxSyokuRyoyo).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxSyokuRyoyo)) Then
                    arySssErrMsg.Add("【食事　療養費】 項目を確認してください。")
                End If
            End If
            '項目２２　食事標準負担額チェック
            If aryData(idxSyokuFutan).Trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxSyokuFutan)) Then
                    arySssErrMsg.Add("【食事　標準負担額】 項目を確認してください。")
                End If
            End If
            '項目２３　第一公費食事回数チェック
            If aryData(idxKouSyoku1Kai).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouSyoku1Kai)) Then
                    arySssErrMsg.Add("【第一公費食事　回数】 項目を確認してください。")
                End If
            End If
            '項目２４　第一公費食事療養費チェック
            If aryData(idxKouSyoku1Ryoyo).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouSyoku1Ryoyo)) Then
                    arySssErrMsg.Add("【第一公費食事　療養費】 項目を確認してください。")
                End If
            End If
            '項目２５　第一公費食事標準負担額チェック
            If aryData(idxKouSyoku1Futan).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouSyoku1Futan)) Then
                    arySssErrMsg.Add("【第一公費食事　標準負担額】 項目を確認してください。")
                End If
            End If
            '項目２６　第二公費食事回数
            If aryData(idxKouSyoku2Kai).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouSyoku2Kai)) Then
                    arySssErrMsg.Add("【第二公費食事　回数】 項目を確認してください。")
                End If
            End If
            '項目２７　第二公費食事療養費
            If aryData(idxKouSyoku2Ryoyo).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouSyoku2Ryoyo)) Then
                    arySssErrMsg.Add("【第二公費食事　療養費】 項目を確認してください。")
                End If
            End If
            '項目２８　第二公費食事標準負担額
            If aryData(idxKouSyoku2Futan).trim(Space(1)) <> "" Then
                If Not IsNumeric(aryData(idxKouSyoku2Futan)) Then
                    arySssErrMsg.Add("【第二公費食事　標準負担額】 項目を確認してください。")
                End If
            End If

        Catch ex As Exception
            ' As in the recipient check, an exception shows a message box, returns False and skips
            ' the remaining items.
            MessageBox.Show(ex.Message, strModName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True

    End Function
#End Region

#Region "申請書入力時項目相互チェック"
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    '''     申請書項目関連チェック(入力時) </summary>
    ''' <param name="aryData">
    '''     申請書項目データ </param>
    ''' <returns>
    '''     チェック結果(True:正常 / False:異常) </returns>
    ''' <remarks>
    ''' </remarks>
    ''' --------------------------------------------------------------------------------
    Public Function Sinseisyo_Kanren_Check(ByVal aryData As Object) As Boolean

        Dim strModName As String = "(Sinseisyo_Kanren_Check)"
        ' Days in the claim month, set by the Select below and read only while bolOK is True.
        Dim intDT As Integer
        ' Stays True only when the claim month's month part is 01–12. Every comparison against
        ' intDT is gated on it.
        Dim bolOK As Boolean = True

        '20.食事回数
        '21.食事療養費
        '22.食事標準負担額
        '23.第一公費食事　回数
        '24.第一公費食事療養費
        '25.第一公費食事標準負担額
        '26.第二公費食事　回数
        '27.第二公費食事療養費
        '28.第二公費食事標準負担額

        Select Case Mid(aryData(idxSinryogetu), 4, 2)
            Case "01", "03", "05", "07", "08", "10", "12"
                intDT = 31
            Case "04", "06", "09", "11"
                intDT = 30
            Case "02"
                intDT = 29
            Case Else
                ' e.g. claim month 30413 lands here: bolOK turns False and all limits based on
                ' days in the month are skipped.
                bolOK = False
                aryKanErrMsg.Add("【診療年月】 診療年月を確認して下さい。")
        End Select

        ' The month lookup above runs outside this Try. Mid gives what there is of the month
        ' digits, so a claim month shorter than five characters falls to Case Else.
        Try

            '診療年月と取扱年月のチェック
            If aryData(idxSinryogetu) > aryData(idxToriatukai) Then
                aryKanErrMsg.Add("【診療年月】 取扱年月を超えるデータは登録できません。")
            ElseIf aryData(idxSinryogetu).ToString.Substring(0, 1) = aryData(idxToriatukai).ToString.Substring(0, 1) Then
                If aryData(idxSinryogetu) <= strTempToriatukaiKyonen Then
                    aryKanErrMsg.Add("【診療年月】 取扱年月より１年以上前のデータは登録できません。")
                End If
            End If

            '第一公費法別番号のチェック
            If aryData(idxKouhi1HoubetuNo) = "11" Or aryData(idxKouhi1HoubetuNo) = "20" Or aryData(idxKouhi1HoubetuNo) = "22" Or aryData(idxKouhi1HoubetuNo) = "23" Then
                If aryData(idxNyugai) <> "1" Then
                    aryKanErrMsg.Add("【入外区分】 第一公費法別番号が11,20,22,23の場合、入外区分は1でなければいけません。")
                End If
            ElseIf aryData(idxKouhi2HoubetuNo) = "11" Or aryData(idxKouhi2HoubetuNo) = "20" Or aryData(idxKouhi2HoubetuNo) = "22" Or aryData(idxKouhi2HoubetuNo) = "23" Then
                If aryData(idxNyugai) <> "1" Then
                    aryKanErrMsg.Add("【入外区分】 第二公費法別番号が11,20,22,23の場合、入外区分は1でなければいけません。")
                End If
            ElseIf aryData(idxJyukyusyaNo).ToString.Substring(2, 1) = "0" Then
                If aryData(idxNyugai) <> "2" Then
                    aryKanErrMsg.Add("【入外区分】 事業番号が0のため、入外区分は2でなければいけません。")
                End If
            End If

            If bolOK Then
                ' e.g. claim month 02 gives 29, so 30 actual days is rejected.
                If aryData(idxNissu).ToString.Trim(Space(1)) <> "" And IsNumeric(aryData(idxNissu)) Then
                    If CInt(aryData(idxNissu)) > intDT Then
                        aryKanErrMsg.Add("【日数】 診療年月の日数を超えています。")
                    End If
                End If
            End If

            '第一公費法別番号のチェック
            If aryData(idxKouhi1HoubetuNo).ToString.Trim(Space(1)) = "" Or aryData(idxKouhi1HoubetuNo) = "00" Or aryData(idxKouhi1HoubetuNo) = " 0" Or aryData(idxKouhi1HoubetuNo) = "0 " Then
                If (aryData(idxKouhi1Nissu).ToString.Trim(Space(1)) <> "" AndAlso IsNumeric(aryData(idxKouhi1Nissu)) AndAlso aryData(idxKouhi1Nissu).ToString.Trim("0") <> "") OrElse
                   (aryData(idxKouhi1Tensu).ToString.Trim(Space(1)) <> "" AndAlso IsNumeric(aryData(idxKouhi1Tensu)) AndAlso aryData(idxKouhi1Tensu).ToString.Trim("0") <> "") OrElse
                   (aryData(idxKouhi1Futan).ToString.Trim(Space(1)) <> "" AndAlso IsNumeric(aryData(idxKouhi1Futan)) AndAlso aryData(idxKouhi1Futan).ToString.Trim("0") <> "") Then
                    aryKanErrMsg.Add("【第一公費　法別番号】 法別番号が入力されていません。")
                End If
            End If

            '第一公費日数の(相互)チェック
            If aryData(idxKouhi1HoubetuNo).ToString.Trim(Space(1)) = "" Or aryData(idxKouhi1HoubetuNo).ToString.Trim("0") = "" Then
                If aryData(idxKouhi1Nissu).ToString.Trim(Space(1)) <> "" And aryData(idxKouhi1Nissu).ToString.Trim("0") <> "" Then
                    If aryData(idxKouhi1HoubetuNo) = " 0" Or aryData(idxKouhi1HoubetuNo) = "0 " Then
                    Else
                        aryKanErrMsg.Add("【第一公費　日数】 第一公費日数を入力する際は、第一公費法別番号を入力してください。")
                    End If
                End If
            End If
            If aryData(idxKouhi1Nissu).ToString.Trim(Space(1)) <> "" Then
                ' CInt needs a numeric first public days value. A non-numeric one throws, and the
                ' Catch returns False without running the later checks.
                If aryData(idxKouhi1Nissu).ToString.Trim("0") <> "" And IsNumeric(aryData(idxNissu)) Then
                    ' First public-expense days may not exceed the actual days, when those are a
                    ' number.
                    If CInt(aryData(idxKouhi1Nissu)) > CInt(aryData(idxNissu)) Then
                        aryKanErrMsg.Add("【第一公費　日数】 診療実日数を超えています。")
                    End If
                End If
                If IsNumeric(aryData(idxKouhi1Nissu)) Then
                    ' e.g. claim month 04 gives 30, so 31 first public days is rejected even when
                    ' the actual days are not numeric.
                    If bolOK Then
                        If CInt(aryData(idxKouhi1Nissu)) > intDT Then
                            aryKanErrMsg.Add("【第一公費　日数】 診療年月の日数を超えています。")
                        End If
                    End If
                End If
            End If

            '第一公費点数の(相互)チェック
            If (aryData(idxKouhi1HoubetuNo).ToString.Trim(Space(1)) = "" Or aryData(idxKouhi1HoubetuNo).ToString.Trim("0") = "") And (aryData(idxTensu).ToString.Trim(Space(1)) = "" Or aryData(idxTensu).ToString.Trim("0") = "") And (aryData(idxKouhi1Tensu).ToString.Trim(Space(1)) <> "" And aryData(idxKouhi1Tensu).ToString.Trim("0") <> "") And (aryData(idxKouhi1Futan).ToString.Trim(Space(1)) <> "" And aryData(idxKouhi1Futan).ToString.Trim("0") <> "") Then
                aryKanErrMsg.Add("【第一公費　点数】 第一公費点数を入力する際は、第一公費法別番号を入力してください。")
            End If
            If aryData(idxKouhi1Tensu).ToString.Trim(Space(1)) <> "" And IsNumeric(aryData(idxKouhi1Tensu)) And IsNumeric(aryData(idxTensu)) Then
                ' First public-expense points may not exceed the total points, when those are a
                ' number.
                If CInt(aryData(idxKouhi1Tensu)) > CInt(aryData(idxTensu)) Then
                    aryKanErrMsg.Add("【第一公費　点数】 第一公費点数が決定点数を超えています。")
                End If
            End If

            '第一公費負担額の(相互)チェック
            If aryData(idxKouhi1Futan).ToString.Trim(Space(1)) <> "" Or aryData(idxKouhi1Futan).ToString.Trim("0") <> "" Then
                ' The Or above holds for any non-empty text, spaces included. A blank second
                ' burden is written back into aryData as one space, so Replace turns it into 0
                ' instead of CInt seeing an empty string. Inner spaces become zeros too, so " 800"
                ' reads as 800. e.g. a one-part burden of 1000 with first 600 and second 500 gives
                ' 1000 < 1100, so a message is added.
                If aryData(idxKouhi2Futan).ToString.Trim(Space(1)) = "" Then
                    aryData(idxKouhi2Futan) = " "
                End If
                If CInt(aryData(idxIchibufutan).ToString.Replace(" ", "0")) < CInt(aryData(idxKouhi1Futan).ToString.Replace(" ", "0")) + CInt(aryData(idxKouhi2Futan).ToString.Replace(" ", "0")) Then
                    aryKanErrMsg.Add("【第一公費　患者負担額】 第一公費患者負担額＋第二公費患者負担額の金額が一部負担金を超えています。")
                End If
            End If

            '第二公費法別番号の(相互)チェック
            '第二公費が入っていれば第一公費は入力必須
            If aryData(idxKouhi2HoubetuNo).ToString.Trim(Space(1)) <> "" And aryData(idxKouhi2HoubetuNo).ToString.Trim(Space(1)) <> "00" And aryData(idxKouhi2HoubetuNo).ToString.Trim(Space(1)) <> "0" And IsNumeric(aryData(idxKouhi2HoubetuNo)) Then
                If aryData(idxKouhi1HoubetuNo).ToString.Trim(Space(1)) = "" Or aryData(idxKouhi1HoubetuNo).ToString.Trim("0") = "" Or aryData(idxKouhi1HoubetuNo) = " 0" Or aryData(idxKouhi1HoubetuNo) = "0 " Then
                    aryKanErrMsg.Add("【第二公費　法別番号】 第一公費の項目が入力されていません。")
                End If
            End If

            ' Mirror of the first-expense missing-law-number test, except that points are also
            ' trimmed of ".", so 0.0 counts as zero.
            If aryData(idxKouhi2HoubetuNo).ToString.Trim(Space(1)) = "" Or aryData(idxKouhi2HoubetuNo).ToString.Trim(Space(1)) = "00" Or aryData(idxKouhi2HoubetuNo) = " 0" Or aryData(idxKouhi2HoubetuNo) = "0 " Then
                If (aryData(idxKouhi2Nissu).Trim(Space(1)) <> "" AndAlso IsNumeric(aryData(idxKouhi2Nissu)) AndAlso aryData(idxKouhi2Nissu).Trim("0") <> "") OrElse
                   (aryData(idxKouhi2Tensu).Trim(Space(1)) <> "" AndAlso IsNumeric(aryData(idxKouhi2Tensu)) AndAlso aryData(idxKouhi2Tensu).Trim("0").Trim(".") <> "") OrElse
                   (aryData(idxKouhi2Futan).Trim(Space(1)) <> "" AndAlso IsNumeric(aryData(idxKouhi2Futan)) AndAlso aryData(idxKouhi2Futan).Trim("0") <> "") Then
                    aryKanErrMsg.Add("【第二公費　法別番号】 法別番号が入力されていません。")
                End If
            End If

            '第二公費日数の(相互)チェック
            If aryData(idxKouhi2Nissu).ToString.Trim(Space(1)) <> "" And aryData(idxKouhi2Nissu).ToString.Trim("0") <> "" And IsNumeric(aryData(idxNissu)) Then
                ' Second public-expense days may not exceed the actual days, when those are a
                ' number.
                If CInt(aryData(idxKouhi2Nissu)) > CInt(aryData(idxNissu)) Then
                    aryKanErrMsg.Add("【第二公費　日数】 診療実日数を超えています。")
                End If
            End If

            ' Same pattern as the first-expense days test. It can add a message alongside the
            ' missing-law-number message above for the same data.
            If aryData(idxKouhi2HoubetuNo).ToString.Trim(Space(1)) = "" Or aryData(idxKouhi2HoubetuNo).ToString.Trim("0") = "" Then
                If aryData(idxKouhi2Nissu).ToString.Trim(Space(1)) <> "" And aryData(idxKouhi2Nissu).ToString.Trim("0") <> "" Then
                    If aryData(idxKouhi2HoubetuNo) = " 0" Or aryData(idxKouhi2HoubetuNo) = "0 " Then
                    Else
                        aryKanErrMsg.Add("【第二公費　日数】 第二公費日数を入力する際は、第二公費法別番号を入力してください。")
                    End If
                End If
            End If

            ' Gated on bolOK like the other month-day limits; e.g. claim month 02 rejects 30
            ' second public days.
            If aryData(idxKouhi2Nissu).ToString.Trim(Space(1)) <> "" And IsNumeric(aryData(idxKouhi2Nissu)) Then
                If bolOK Then
                    If CInt(aryData(idxKouhi2Nissu)) > intDT Then
                        aryKanErrMsg.Add("【第二公費　日数】 診療年月の日数を超えています。")
                    End If
                End If
            End If

            '第二公費点数の(相互)チェック
            If (aryData(idxKouhi2HoubetuNo).ToString.Trim(Space(1)) = "" Or aryData(idxKouhi2HoubetuNo).ToString.Trim("0") = "") And (aryData(idxTensu).ToString.Trim(Space(1)) = "" Or aryData(idxTensu).ToString.Trim("0").Trim(".") = "") And (aryData(idxKouhi2Tensu).ToString.Trim(Space(1)) <> "" And aryData(idxKouhi2Tensu).ToString.Trim("0").Trim(".") <> "") And (aryData(idxKouhi2Futan).ToString.Trim(Space(1)) <> "" And aryData(idxKouhi2Futan).ToString.Trim("0") <> "") Then
                ' As for the first expense, all four conditions must hold. Trimming "." after "0"
                ' makes 0.0 and 00. count as zero.
                aryKanErrMsg.Add("【第二公費　点数】 第二公費点数を入力する際は、第二公費法別番号を入力してください。")
            End If
            If aryData(idxKouhi2Tensu).ToString.Trim(Space(1)) <> "" And IsNumeric(aryData(idxKouhi2Tensu)) And IsNumeric(aryData(idxTensu)) Then
                ' Second public-expense points may not exceed the total points, when those are a
                ' number.
                If CInt(aryData(idxKouhi2Tensu)) > CInt(aryData(idxTensu)) Then
                    aryKanErrMsg.Add("【第二公費　点数】 第二公費点数が決定点数を超えています。")
                End If
            End If

            '第二公費負担額の(相互)チェック
            If aryData(idxKouhi2Futan).ToString.Trim(Space(1)) <> "" Or aryData(idxKouhi2Futan).ToString.Trim("0") <> "" Then
                ' Mirror of the first burden test: a blank first burden is written back as one
                ' space, and the same sum is compared again. So when both burdens are entered and
                ' their sum exceeds the one-part burden, this message and the first one are both
                ' added.
                If aryData(idxKouhi1Futan).ToString.Trim(Space(1)) = "" Then
                    aryData(idxKouhi1Futan) = " "
                End If
                If CInt(aryData(idxIchibufutan).ToString.Replace(" ", "0")) < CInt(aryData(idxKouhi1Futan).ToString.Replace(" ", "0")) + CInt(aryData(idxKouhi2Futan).ToString.Replace(" ", "0")) Then
                    aryKanErrMsg.Add("【第二公費　患者負担額】 第一公費患者負担額＋第二公費患者負担額の金額が一部負担金を超えています。")
                End If
            End If

            '食事回数の(相互)チェック
            If aryData(idxSyokuKai).Trim(Space(1)) = "" OrElse aryData(idxSyokuKai).Trim("0") = "" OrElse Not IsNumeric(aryData(idxSyokuKai)) Then
            Else
                '医療機関コードチェック
                If aryData(idxIryoCode).Substring(2, 1) <> "1" And aryData(idxIryoCode).Substring(2, 1) <> "3" Then
                    aryKanErrMsg.Add("【食事　回数】 医療機関コードを確認してください。点数区分は1および3でなければいけません。")
                ElseIf bolOK Then
                    ' Only the first failing limit is reported. e.g. claim month 02 allows 87
                    ' meals and 10 actual days allow 30, so 31 meals adds the actual-days message.
                    ' A blank actual-days value makes CInt throw, ending the method through the
                    ' Catch.
                    If CInt(aryData(idxSyokuKai)) > intDT * 3 Then
                        aryKanErrMsg.Add("【食事　回数】 診療年月の日数 * 3 の回数を超えています。")
                    ElseIf CInt(aryData(idxSyokuKai)) > CInt(aryData(idxNissu)) * 3 Then
                        aryKanErrMsg.Add("【食事　回数】 診療実日数 * 3 の回数を超えています。")
                    ElseIf aryData(idxNyugai) <> "1" Then
                        aryKanErrMsg.Add("【食事　回数】 入外区分は1でなければいけません。")
                    End If
                End If
            End If

            '食事療養費のチェック
            If aryData(idxSyokuRyoyo).Trim(Space(1)) <> "" AndAlso IsNumeric(aryData(idxSyokuRyoyo)) Then
                ' A positive meal fee requires a non-zero meal count, a non-zero standard burden
                ' and class 1. Each missing one adds its own message.
                If CLng(aryData(idxSyokuRyoyo)) > 0 Then
                    If aryData(idxSyokuKai).Trim(Space(1)) = "" Or aryData(idxSyokuKai).Trim("0") = "" Then
                        aryKanErrMsg.Add("【食事　療養費】 食事回数が入力されていません。")
                    End If
                    If aryData(idxSyokuFutan).Trim(Space(1)) = "" Or aryData(idxSyokuFutan).Trim("0") = "" Then
                        aryKanErrMsg.Add("【食事　療養費】 食事標準負担額が入力されていません。")
                    End If
                    If aryData(idxNyugai) <> "1" Then
                        aryKanErrMsg.Add("【食事　療養費】 入外区分は1でなければいけません。")
                    End If
                End If
            End If
            ' Reverse direction: a blank or zero fee with a non-zero count or burden is reported.
            If aryData(idxSyokuRyoyo).Trim(Space(1)) = "" Or aryData(idxSyokuRyoyo).Trim("0") = "" Then
                If (aryData(idxSyokuKai).Trim(Space(1)) <> "" And aryData(idxSyokuKai).Trim("0") <> "") Or (aryData(idxSyokuFutan).Trim(Space(1)) <> "" And aryData(idxSyokuFutan).Trim("0") <> "") Then
                    aryKanErrMsg.Add("【食事　療養費】 食事療養費が入力されていません。")
                End If
            End If

            '食事標準負担額のチェック
            If aryData(idxSyokuFutan).Trim(Space(1)) = "" OrElse Not IsNumeric(aryData(idxSyokuFutan)) Then
            Else
                ' A positive standard burden needs a meal count, may not exceed an entered meal
                ' fee, and requires class 1. e.g. burden 500 with fee 400 is rejected.
                If CLng(aryData(idxSyokuFutan)) > 0 Then
                    If aryData(idxSyokuKai).Trim(Space(1)) = "" Or aryData(idxSyokuKai).Trim("0") = "" Then
                        aryKanErrMsg.Add("【食事　標準負担額】 食事回数が入力されていません。")
                    End If
                    If aryData(idxSyokuRyoyo).Trim(Space(1)) <> "" And aryData(idxSyokuRyoyo).Trim("0") <> "" Then
                        If CInt(aryData(idxSyokuFutan)) > CInt(aryData(idxSyokuRyoyo)) Then
                            aryKanErrMsg.Add("【食事　標準負担額】 食事療養費を超えています。")
                        End If
                    End If
                    If aryData(idxNyugai) <> "1" Then
                        aryKanErrMsg.Add("【食事　標準負担額】 入外区分は1でなければいけません。")
                    End If
                End If
            End If

            '第一公費食事回数のチェック
            If aryData(idxKouSyoku1Kai).Trim(Space(1)) = "" OrElse aryData(idxKouSyoku1Kai).Trim("0") = "" OrElse Not IsNumeric(aryData(idxKouSyoku1Kai)) Then
            Else
                '医療機関コードチェック
                If aryData(idxIryoCode).Substring(2, 1) <> "1" And aryData(idxIryoCode).Substring(2, 1) <> "3" Then
                    ' Unlike the meal-count block, the institution-code test here is a separate
                    ' If, so a wrong code and an exceeded limit can both be reported.
                    aryKanErrMsg.Add("【第一公費食事　回数】 医療機関コードを確認してください。点数区分は1および3でなければいけません。")
                End If
                If bolOK Then
                    If CInt(aryData(idxKouSyoku1Kai)) > intDT * 3 Then
                        aryKanErrMsg.Add("【第一公費食事　回数】 診療年月の日数 * 3 の回数を超えています。")
                    ElseIf CInt(aryData(idxKouSyoku1Kai)) > CInt(aryData(idxNissu)) * 3 Then
                        aryKanErrMsg.Add("【第一公費食事　回数】 診療実日数 * 3 の回数を超えています。")
                    ElseIf aryData(idxNyugai) <> "1" Then
                        aryKanErrMsg.Add("【第一公費食事　回数】 入外区分は1でなければいけません。")
                    End If
                End If
            End If

            '第一公費食事療養費のチェック
            If aryData(idxKouSyoku1Ryoyo).Trim(Space(1)) = "" OrElse aryData(idxKouSyoku1Ryoyo).Trim("0") = "" OrElse Not IsNumeric(aryData(idxKouSyoku1Ryoyo)) Then
            Else
                ' A non-zero first public meal fee needs a first public meal count, and it may not
                ' exceed the meal fee when one is entered.
                If aryData(idxKouSyoku1Kai).Trim(Space(1)) = "" Or aryData(idxKouSyoku1Kai).Trim("0") = "" Then
                    aryKanErrMsg.Add("【第一公費食事　療養費】 第一公費食事回数が入力されていません。")
                End If
                If aryData(idxSyokuRyoyo).Trim(Space(1)) <> "" And aryData(idxSyokuRyoyo).Trim("0") <> "" Then
                    If CInt(aryData(idxKouSyoku1Ryoyo)) > CInt(aryData(idxSyokuRyoyo)) Then
                        aryKanErrMsg.Add("【第一公費食事　療養費】 食事療養費を超えています。")
                    End If
                End If
            End If

            '第一公費食事標準負担額のチェック
            If aryData(idxKouSyoku1Futan).Trim(Space(1)) = "" OrElse Not IsNumeric(aryData(idxKouSyoku1Futan)) Then
            Else
                ' A positive first public burden needs a first public meal count. e.g. first
                ' public burden 300 with first public fee 200 is rejected, while a blank fee skips
                ' the comparison.
                If CLng(aryData(idxKouSyoku1Futan)) > 0 Then
                    If aryData(idxKouSyoku1Kai).Trim(Space(1)) = "" Or aryData(idxKouSyoku1Kai).Trim("0") = "" Then
                        aryKanErrMsg.Add("【第一公費食事　標準負担額】 第一公費食事回数が入力されていません。")
                    End If
                    If aryData(idxKouSyoku1Ryoyo).Trim(Space(1)) <> "" And aryData(idxKouSyoku1Ryoyo).Trim("0") <> "" Then
                        If CInt(aryData(idxKouSyoku1Futan)) > CInt(aryData(idxKouSyoku1Ryoyo)) Then
                            aryKanErrMsg.Add("【第一公費食事　標準負担額】 第一公費食事療養費を超えています。")
                        End If
                    End If
                End If
            End If

            '第二公費食事回数のチェック
            If aryData(idxKouSyoku2Kai).Trim(Space(1)) = "" OrElse aryData(idxKouSyoku2Kai).Trim("0") = "" OrElse Not IsNumeric(aryData(idxKouSyoku2Kai)) Then
            Else
                ' A second public meal count needs a first public meal count. Blank, all zeros, "
                ' 0" and "0 " count as missing; " 0" has to be listed because neither trim empties
                ' it.
                If aryData(idxKouSyoku1Kai).ToString.Trim(Space(1)) = "" Or aryData(idxKouSyoku1Kai).ToString.Trim("0") = "" Or aryData(idxKouSyoku1Kai) = " 0" Or aryData(idxKouSyoku1Kai) = "0 " Then
                    aryKanErrMsg.Add("【第二公費食事　回数】 第一公費の項目が入力されていません。")
                End If
                '医療機関コードチェック
                If aryData(idxIryoCode).Substring(2, 1) <> "1" And aryData(idxIryoCode).Substring(2, 1) <> "3" Then
                    aryKanErrMsg.Add("【第二公費食事　回数】 医療機関コードを確認してください。点数区分は1および3でなければいけません。")
                End If
                ' Same limits, and the same first-failure-only order, as the first public meal
                ' count.
                If bolOK Then
                    If CInt(aryData(idxKouSyoku2Kai)) > intDT * 3 Then
                        aryKanErrMsg.Add("【第二公費食事　回数】 診療年月の日数 * 3 の回数を超えています。")
                    ElseIf CInt(aryData(idxKouSyoku2Kai)) > CInt(aryData(idxNissu)) * 3 Then
                        aryKanErrMsg.Add("【第二公費食事　回数】 診療実日数 * 3 の回数を超えています。")
                    ElseIf aryData(idxNyugai) <> "1" Then
                        aryKanErrMsg.Add("【第二公費食事　回数】 入外区分は1でなければいけません。")
                    End If
                End If
            End If

            '第二公費食事療養費のチェック
            If aryData(idxKouSyoku2Ryoyo).Trim(Space(1)) = "" OrElse aryData(idxKouSyoku2Ryoyo).Trim("0") = "" OrElse Not IsNumeric(aryData(idxKouSyoku2Ryoyo)) Then
            Else
                ' Same rules as the first public meal fee: it needs its own count and may not
                ' exceed the meal fee.
                If aryData(idxKouSyoku2Kai).Trim(Space(1)) = "" Or aryData(idxKouSyoku2Kai).Trim("0") = "" Then
                    aryKanErrMsg.Add("【第二公費食事　療養費】 第二公費食事回数が入力されていません。")
                End If
                If aryData(idxSyokuRyoyo).Trim(Space(1)) <> "" And aryData(idxSyokuRyoyo).Trim("0") <> "" Then
                    If CInt(aryData(idxKouSyoku2Ryoyo)) > CInt(aryData(idxSyokuRyoyo)) Then
                        aryKanErrMsg.Add("【第二公費食事　療養費】 食事療養費を超えています。")
                    End If
                End If
            End If

            '第二公費食事標準負担額のチェック
            If aryData(idxKouSyoku2Futan).Trim(Space(1)) = "" OrElse Not IsNumeric(aryData(idxKouSyoku2Futan)) Then
            Else
                ' A positive second public burden needs a second public meal count and may not
                ' exceed an entered second public meal fee.
                If CLng(aryData(idxKouSyoku2Futan)) > 0 Then
                    If aryData(idxKouSyoku2Kai).Trim(Space(1)) = "" Or aryData(idxKouSyoku2Kai).Trim("0") = "" Then
                        aryKanErrMsg.Add("【第二公費食事　標準負担額】 第二公費食事回数が入力されていません。")
                    End If
                    If aryData(idxKouSyoku2Ryoyo).Trim(Space(1)) <> "" And aryData(idxKouSyoku2Ryoyo).Trim("0") <> "" Then
                        If CInt(aryData(idxKouSyoku2Futan)) > CInt(aryData(idxKouSyoku2Ryoyo)) Then
                            aryKanErrMsg.Add("【第二公費食事　標準負担額】 第二公費食事療養費を超えています。")
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' An exception ends the cross checks at the failing rule, shows it with the function
            ' name as caption and returns False.
            MessageBox.Show(ex.Message, strModName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' True means only that no exception occurred; failed rules are reported in aryKanErrMsg.
        Return True

    End Function
#End Region

End Module
