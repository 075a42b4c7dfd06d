''' <summary>
''' Holds the shared state the rest of the program reads and writes: folder paths resolved once from
''' the working directory, CSV file names, zero-based column positions for master rows, the arrays
''' and error lists that carry the current record, and a totals grid. The arrays are sized by the
''' last column constant of their group, so each constant is a valid index into its array. BirthPart
''' and the sexChange routines in mdlFunction write into aryBirth and strSex here, so these values
''' reflect the most recent call. All of it is module-level state, which is shared by every caller.
''' </summary>
Module mdlTeigi

    ''' <summary>アプリケーション名</summary>
    Public Const strApplicationName As String = "福祉医療費助成事業医療機関向け入力プログラム"

    '-------------------------------------------------------------------------------
    ' パス関連
    '-------------------------------------------------------------------------------
    '''<summary>共通ソフトの格納フォルダ</summary>
    Public Const CST_SOFT_DIR As String = "..\"

    ''' <summary>
    ''' Resolved once, when the module is first used, against the working directory at that moment.
    ''' A later change of directory does not move these paths. For example, a working directory of
    ''' C:\App\Bin gives C:\App\Master\.
    ''' </summary>
    Public CST_MST_DIR As String = System.IO.Path.GetFullPath(CST_SOFT_DIR & "Master\")
    Public CST_DATA_DIR As String = System.IO.Path.GetFullPath(CST_SOFT_DIR & "Data\")
    Public CST_HTML_DIR As String = System.IO.Path.GetFullPath(CST_SOFT_DIR & "HTML\")
    Public CST_MANUAL_DIR As String = System.IO.Path.GetFullPath(CST_SOFT_DIR & "Manual\")

    '-------------------------------------------------------------------------------
    ' バージョンによる選択支所
    '-------------------------------------------------------------------------------
    ''' <summary>選択支所</summary>
    Public strToriG As String
    ''' <summary>選択支所+Year+Month</summary>
    Public strToriGYM As String
    ''' <summary>選択西暦年</summary>
    Public strToriYY As String
    ''' <summary>選択月</summary>
    Public strToriMM As String
    ''' <summary>選択支所+年号</summary>
    Public strToriGYY As String

    '-------------------------------------------------------------------------------
    ' ユーザマスタ関連
    '-------------------------------------------------------------------------------
    Public strNengoMST As String = "NengoMST.csv"
    '''<summary>項目位置(0始まり)：コードNo</summary>
    Public Const idxRCodeNo As Integer = 0
    '''<summary>項目位置(0始まり)：年号</summary>
    Public Const idxRNengo As Integer = 1

    ''' <summary>
    ''' Holds a bare file name with no folder.
    ''' </summary>
    Public strUserMST As String = "UserMST.csv"         ''' <summary>ユーザマスタファイル名</summary>
    Public strUserMST_BK As String = "UserMST_BK.csv"   ''' <summary>ユーザマスタファイル名</summary>
    ''' <summary>項目位置(0始まり)：ユーザ名</summary>
    Public Const idxUUser As Integer = 0
    ''' <summary>項目位置(0始まり)：パスワード</summary>
    Public Const idxUPass As Integer = 1
    ''' <summary>項目位置(0始まり)：医療機関コード</summary>
    Public Const idxUIryoCode As Integer = 2
    ''' <summary>項目位置(0始まり)：医療機関名</summary>
    Public Const idxUIryoName As Integer = 3
    ''' <summary>項目位置(0始まり)：所在地</summary>
    Public Const idxUIryoAddress As Integer = 4

    ''' <summary>
    ''' A VB array bound is the upper index, so idxUIryoAddress = 4 gives five slots, 0 to 4, one
    ''' for each user column constant above. A new column needs a constant and a larger bound.
    ''' </summary>
    Public aryUser(idxUIryoAddress) As String       ''' <summary>検索されたユーザー情報</summary>

    Public strSoukatuHyou As String = "Soukatu.htm"     ''' <summary>請求書の内容が表示されるHTMLファイル</summary>

    '-------------------------------------------------------------------------------
    ' 受給者マスタ関連
    '-------------------------------------------------------------------------------
    Public strJyukyusyaMST As String = "JyukyusyaMST.csv"        ''' <summary>受給者マスタファイル名</summary>
    Public strJyukyusyaMST_BK As String = "JyukyusyaMST_BK.csv"  ''' <summary>受給者マスタファイル名</summary>
    ''' <summary>項目位置(0始まり)：受給者番号</summary>
    Public Const idxJyukyusyaNo As Integer = 0
    ''' <summary>項目位置(0始まり)：カナ氏名</summary>
    Public Const idxNameKana As Integer = 1
    ''' <summary>項目位置(0始まり)：漢字氏名</summary>
    Public Const idxNameKanji As Integer = 2
    ''' <summary>項目位置(0始まり)：性別</summary>
    Public Const idxSex As Integer = 3
    ''' <summary>項目位置(0始まり)：生年月日</summary>
    Public Const idxBirth As Integer = 4
    ''' <summary>項目位置(0始まり)：保険者番号</summary>
    Public Const idxHokensyaNo As Integer = 5
    ''' <summary>項目位置(0始まり)：被保険者記号</summary>
    Public Const idxHihoKigou As Integer = 6
    ''' <summary>項目位置(0始まり)：被保険者番号</summary>
    Public Const idxHihoNo As Integer = 7

    ''' <summary>
    ''' The bound 7 (idxHihoNo) gives eight slots, indices 0 to 7, matching the recipient column
    ''' constants.
    ''' </summary>
    Public aryJyukyusya(idxHihoNo) As String               ''' <summary>検索された受給者情報</summary>
    ''' <summary>
    ''' Created at initialization, so it starts as an empty list rather than Nothing and can hold
    ''' items of any type.
    ''' </summary>
    Public aryJksErrMsg As New ArrayList                    ''' <summary>受給者情報にセットされたエラーメッセージ</summary>

    Public strJyukyusyaOUT As String = "JyukyusyaOUT.csv"   ''' <summary>入力した受給者投入情報を一時ファイル化する、データ格納ファイル名</summary>

    '-------------------------------------------------------------------------------
    ' 請求者マスタ関連
    '-------------------------------------------------------------------------------
    Public strMeisaiFDFile As String    ''' <summary>明細書作成支援システムImportデータファイル名</summary>
    ''' <summary>
    ''' This field and the two after it have no initializer and stay Nothing until some code assigns
    ''' them.
    ''' </summary>
    Public strSoukatuFile As String     ''' <summary>総括表明細書作成支援システムImportデータファイル名</summary>
    Public strSinseisyoMST As String    ''' <summary>申請書マスタファイル名</summary>
    Public strSinseisyoMST_BK As String ''' <summary>申請書マスタファイル名</summary>

    ''' <summary>
    ''' Numbering picks up at 8, right after idxHihoNo = 7. Positions 0 to 7 of an application row
    ''' therefore use the recipient column constants.
    ''' </summary>
    Public Const idxToriatukai As Integer = 8       ''' <summary>項目位置(0始まり)：取扱区分</summary>
    Public Const idxSinryogetu As Integer = 9       ''' <summary>項目位置(0始まり)：診療年月</summary>
    Public Const idxIryoCode As Integer = 10        ''' <summary>項目位置(0始まり)：診療事業所コード</summary>
    Public Const idxSinryoka As Integer = 11        ''' <summary>項目位置(0始まり)：診療科</summary>
    Public Const idxNyugai As Integer = 12          ''' <summary>項目位置(0始まり)：入外区分</summary>
    Public Const idxHiho As Integer = 13            ''' <summary>項目位置(0始まり)：被保険者数</summary>
    Public Const idxHonnin As Integer = 14          ''' <summary>項目位置(0始まり)：(再掲)本人</summary>
    Public Const idxCyoki As Integer = 15           ''' <summary>項目位置(0始まり)：(再掲)長期</summary>
    Public Const idxKyufu As Integer = 16           ''' <summary>項目位置(0始まり)：(再掲)家族給付</summary>
    Public Const idxNissu As Integer = 17           ''' <summary>項目位置(0始まり)：表才日数</summary>
    Public Const idxTensu As Integer = 18           ''' <summary>項目位置(0始まり)：点数</summary>
    Public Const idxIchibufutan As Integer = 19     ''' <summary>項目位置(0始まり)：一部負担金</summary>
    Public Const idxKouhi1HoubetuNo As Integer = 20 ''' <summary>項目位置(0始まり)：公費１法別番号</summary>
    Public Const idxKouhi1Nissu As Integer = 21     ''' <summary>項目位置(0始まり)：公費１日数</summary>
    Public Const idxKouhi1Tensu As Integer = 22     ''' <summary>項目位置(0始まり)：公費１点数</summary>
    Public Const idxKouhi1Futan As Integer = 23     ''' <summary>項目位置(0始まり)：公費１自己負担額</summary>
    Public Const idxKouhi2HoubetuNo As Integer = 24 ''' <summary>項目位置(0始まり)：公費２法別番号</summary>
    Public Const idxKouhi2Nissu As Integer = 25     ''' <summary>項目位置(0始まり)：公費２日数</summary>
    Public Const idxKouhi2Tensu As Integer = 26     ''' <summary>項目位置(0始まり)：公費２点数</summary>
    Public Const idxKouhi2Futan As Integer = 27     ''' <summary>項目位置(0始まり)：公費２自己負担額</summary>
    Public Const idxSyokuKai As Integer = 28        ''' <summary>項目位置(0始まり)：食事回数</summary>
    Public Const idxSyokuRyoyo As Integer = 29      ''' <summary>項目位置(0始まり)：食事療養費額</summary>
    Public Const idxSyokuFutan As Integer = 30      ''' <summary>項目位置(0始まり)：食事療養自己負担額</summary>
    Public Const idxKouSyoku1Kai As Integer = 31    ''' <summary>項目位置(0始まり)：公食事１回数</summary>
    Public Const idxKouSyoku1Ryoyo As Integer = 32  ''' <summary>項目位置(0始まり)：公食事１療養額</summary>
    Public Const idxKouSyoku1Futan As Integer = 33  ''' <summary>項目位置(0始まり)：公食事１自己負担額</summary>
    Public Const idxKouSyoku2Kai As Integer = 34    ''' <summary>項目位置(0始まり)：公食事２回数</summary>
    Public Const idxKouSyoku2Ryoyo As Integer = 35  ''' <summary>項目位置(0始まり)：公食事２療養額</summary>
    Public Const idxKouSyoku2Futan As Integer = 36  ''' <summary>項目位置(0始まり)：公食事２自己負担額</summary>

    ''' <summary>
    ''' The bound 36 gives 37 slots. Indices 0 to 7 follow the recipient layout and indices 8 to 36
    ''' follow the application constants above.
    ''' </summary>
    Public arySinseisyo(idxKouSyoku2Futan) As String    ''' <summary>検索された申請書情報</summary>
    ''' <summary>
    ''' Like aryJksErrMsg, this starts as an empty shared list.
    ''' </summary>
    Public arySssErrMsg As New ArrayList                ''' <summary>申請書情報にセットされたエラーメッセージ</summary>

    ''' <summary>
    ''' Declared Const, unlike strJyukyusyaOUT. This name is fixed at compile time and cannot be
    ''' reassigned.
    ''' </summary>
    Public Const strSinseisyoOUT As String = "SinseisyoOUT.csv"   ''' <summary>入力した申請書投入情報を一時ファイル化する、データ格納ファイル名</summary>

    '-------------------------------------------------------------------------------
    ' 完了情報関連
    '-------------------------------------------------------------------------------
    Public aryKanErrMsg As New ArrayList                ''' <summary>総括完了情報にセットされたエラーメッセージ</summary>

    Public intSettingFlg As Integer = 0

    ' 年度情報用
    Public strSicyoCode As String   ''' <summary>データ取り込み時の支所コード情報（明細書作成支援システムImportデータ用）</summary>
    ''' <summary>
    ''' Stays Nothing until assigned, as does strSicyoCode.
    ''' </summary>
    Public strJigyoCode As String   ''' <summary>データ取り込み時の事業コード情報（明細書作成支援システムImportデータ用）</summary>

    ''' <summary>
    ''' Declared as 18 rows by 6 columns, with every cell starting at 0. The rows run 0 to 17, the
    ''' same range as idxFukui through idxAll. The columns run 0 to 5, the same range as idxCode012
    ''' through idxCodeAll. For example, ary2Soukatu(idxAll, idxCodeAll) is cell (17, 5), the last
    ''' one.
    ''' </summary>
    Public ary2Soukatu(17, 5) As Integer
    '''原則として請求書編集画面で作成された連番情報はデータベースに書かない方針
    '''が、まれに書き込みたい情報が表れた場合、その情報を格納
    Public flgSoukatuWrite As Boolean = True

    '''<summary>集計表：点数の項目位置（0始まり：０１２歳未満の者）</summary>
    Public Const idxCode012 As Integer = 0
    '''<summary>集計表：点数の項目位置（0始まり：　３歳の者）</summary>
    Public Const idxCode3 As Integer = 1
    '''<summary>集計表：点数の項目位置（4-5）</summary>
    Public Const idxCode45 As Integer = 2
    '''<summary>集計表：点数の項目位置（6-7）</summary>
    Public Const idxCode67 As Integer = 3
    '''<summary>集計表：点数の項目位置（8-9）</summary>
    Public Const idxCode89 As Integer = 4
    '''<summary>集計表：点数の項目位置（小計）</summary>
    Public Const idxCodeAll As Integer = 5

    '------------------------------------------------------------------------------------
    '集計表：受給者数格納位置
    '------------------------------------------------------------------------------------
    Public idxFukui As Integer = 0
    ''' <summary>
    ''' These row positions are plain Public fields, not constants, so any code can reassign them. A
    ''' value outside 0 to 17 would fall outside the rows of ary2Soukatu.
    ''' </summary>
    Public idxTuruga As Integer = 1
    Public idxObama As Integer = 2
    Public idxOono As Integer = 3
    Public idxKatuyama As Integer = 4
    Public idxSabae As Integer = 5
    Public idxAwara As Integer = 6
    Public idxEtizensi As Integer = 7
    Public idxSakai As Integer = 8
    Public idxIkeda As Integer = 9
    '
    Public idxMihama As Integer = 10
    ''' <summary>
    ''' Numbering continues from idxIkeda = 9, so the rows stay contiguous up to idxOoi = 16. idxAll
    ''' = 17 takes the last row.
    ''' </summary>
    Public idxTakahama As Integer = 11
    Public idxMinamiEtizen As Integer = 12
    Public idxEtizencyou As Integer = 13
    Public idxWakasa As Integer = 14
    Public idxEiheiji As Integer = 15
    Public idxOoi As Integer = 16
    '
    Public idxAll As Integer = 17
    '------------------------------------------------------------------------------------

    '''<summary>月の一を決定するよう０スタートではなくそのまま</summary>
    Public Const CST_MONTH As Integer = 12

    Public intSyuseiKey As Integer = 0

    '------------------------------------------------------------------------------------
    Public aryBirth(3) As String
    ''' <summary>
    ''' Stays Nothing until assigned, separate from the parts held in aryBirth.
    ''' </summary>
    Public strBirth As String
    ''' <summary>
    ''' BirthPart reads a fixed-width line with these four slots. Character 0 is the era, 1–2 are
    ''' the year, 3–4 are the month and 5–6 are the day. For example, "4020315" gives "4", "02",
    ''' "03", "15". A line shorter than seven characters makes Substring throw. These are variables,
    ''' so they must stay within 0 to 3 to fit aryBirth(3).
    ''' </summary>
    Public idxNengo As Integer = 0
    Public idxYear As Integer = 1
    Public idxMonth As Integer = 2
    Public idxDay As Integer = 3

    ''' <summary>
    ''' This holds whichever sexChange routine ran last. sexChangeN turns "1"/"2" into "男"/"女", and
    ''' any other input into "". sexChangeS maps back: its Integer 1 or 2 is stored as the text "1"
    ''' or "2". It keeps "" as "" and gives "ERROR" for anything else.
    ''' </summary>
    Public strSex As String = ""

    '------------------------------------------------------------------------------------


End Module
