''' <summary>
''' Holds the state and fixed values shared by the ML61 label printing program. Shared fields behind
''' shared properties carry the caller's window handle, a detailed-search flag, the search-condition
''' and ini hashtables, and a printer label name from one form to another in the process. The
''' ReadOnly fields supply form and program names, ini section and key names, and the string keys
''' used in the search-condition hashtable. They also supply message texts, label sheet layout
''' numbers, template path and sheet names, and format strings. Every member is Shared, so all
''' callers read and write one copy, and a property setter replaces the whole stored value.
''' </summary>
Public Class ML61_Const

    ''' <summary>
    ''' Starts as False until MySearchFlg is assigned.
    ''' </summary>
    Private Shared _retSyosai As Boolean
    ''' <summary>
    ''' Starts as an empty table, so MyOutputJyoken returns a real stored table before any
    ''' assignment. Only assigning Nothing through the setter leaves this field Nothing.
    ''' </summary>
    Private Shared _searchCondition As New Hashtable
    Private Shared _iniData As New Hashtable
    ''' <summary>
    ''' Public, so code can write this field directly and bypass the MyPrinterLabel setter. The
    ''' getter still turns a Nothing written here into String.Empty.
    ''' </summary>
    Public Shared _priEstLabel As String = String.Empty

#Region "プロパティ"
    '見積台帳帳票呼出し元のウィンドウハンドル用変数
    Public Shared _win_Handle_Yobidasi_Moto_ As Integer = 0

    ''' <summary>
    ''' 呼出し元のウィンドウハンドル
    ''' </summary>
    Public Shared Property MyWinHandle() As Integer
        Get
            Return _win_Handle_Yobidasi_Moto_
        End Get
        Set(ByVal value As Integer)
            _win_Handle_Yobidasi_Moto_ = value
        End Set
    End Property

    ''' <summary>
    ''' 詳細検索フラグ
    ''' </summary>
    Public Shared Property MySearchFlg() As Boolean
        Get
            Return _retSyosai
        End Get
        Set(ByVal value As Boolean)
            _retSyosai = value
        End Set
    End Property

    ''' <summary>
    ''' マスター画面検索部情報
    ''' </summary>
    Public Shared Property MyOutputJyoken() As Hashtable
        Get
            ' When the field is Nothing, a fresh empty Hashtable is returned and not kept. Entries
            ' added to it are lost, so callers that build conditions must assign the table through
            ' the setter.
            If _searchCondition Is Nothing Then
                Return New Hashtable
            Else
                Return _searchCondition
            End If
        End Get
        Set(ByVal value As Hashtable)
            ' Clearing first and then storing only a non-Nothing value means that assigning
            ' Nothing leaves the field Nothing, and later reads get throwaway empty tables. A
            ' non-Nothing table is kept by reference, so later changes the caller makes to that
            ' table are seen through the getter.
            _searchCondition = Nothing
            If IsNothing(value) = False Then
                _searchCondition = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rules as MyOutputJyoken. A Nothing field reads as a new, unstored empty
    ''' table, and an assigned table is kept by reference.
    ''' </summary>
    Public Shared Property MyIniData() As Hashtable
        Get
            If _iniData Is Nothing Then
                Return New Hashtable
            Else
                Return _iniData
            End If
        End Get
        Set(ByVal value As Hashtable)
            _iniData = Nothing
            If IsNothing(value) = False Then
                _iniData = value
            End If
        End Set
    End Property

    Public Shared Property MyPrinterLabel() As String
        Get
            ' VB string equality treats Nothing as equal to String.Empty, so a Nothing field also
            ' takes this branch and reads back as "".
            If _priEstLabel = String.Empty Then
                Return String.Empty
            Else
                Return _priEstLabel
            End If
        End Get
        Set(ByVal value As String)
            ' Assigning Nothing stores String.Empty, so a value written through this setter never
            ' reads back as Nothing.
            _priEstLabel = String.Empty
            If IsNothing(value) = False Then
                _priEstLabel = value
            End If
        End Set
    End Property
#End Region

#Region "定数値"
    Public Shared ReadOnly CSTR_FORM_NAME As String = "ラベル"    'フォーム名
    Public Shared ReadOnly CSTR_MSGBOX_TITLE As String = "ラベル"       'メッセージボックスに表示するプログラム名称
    Public Shared ReadOnly CSTR_COM09_001_SPR_TITLE As String = "画面データ作成"
    Public Shared ReadOnly CSTR_COM09_001_TITLE As String = "帳票データ作成"
    Public Shared ReadOnly CSTR_PG_ID As String = "ML61"     'プログラムID

    Public Shared ReadOnly CSTR_FRM_ML61_001 As String = "FRM_ML61_001" '帳票 
    ''' <summary>
    ''' As a Shared ReadOnly value, this is built once when the class is first used, with today's
    ''' date as eight digits. A process that runs past midnight keeps the earlier day's file name.
    ''' The leading backslash lets it be appended to a folder path.
    ''' </summary>
    Public Shared ReadOnly CSTR_ERR_LOG_FILE_PATH As String = "\ML61Err_" & Format(DateTime.Today, "yyyyMMdd") & ".log"

    ''' <summary>
    ''' The comma has a space on each side, so text split on it must use the whole three-character
    ''' string.
    ''' </summary>
    Public Shared ReadOnly cstrDelim As String = " , "

    ''' <summary>戻り値：存在した</summary>
    Public Shared ReadOnly CINT_RET_EXIST As Integer = 0

    ''' <summary>戻り値：なかった</summary>
    Public Shared ReadOnly CINT_RET_NOTHNG As Integer = 15

    ''' <summary>戻り値:SQL Server に対する接続がタイムアウトしました。またはSQL Server がビジー状態です</summary>
    Public Shared ReadOnly CINT_RET_REFER_CANCEL As Integer = 100

    ''' <summary>戻り値：ERR</summary>
    Public Shared ReadOnly CINT_RET_ERR_NUMBER As Integer = -255

    'Ini
    Public Shared ReadOnly CSTR_INI_KEY_SECTION_FRM As String = "FRM_ML61_001"  '機能単位セクションキー
    '共通ini
    Public Shared ReadOnly CSTR_INI_KEY_FORM_STATE As String = "WindowState"  '画面状況ID
    ''' <summary>
    ''' Names of window state, size and position values read from and written to the ini file under
    ''' the section named by CSTR_INI_KEY_SECTION_FRM.
    ''' </summary>
    Public Shared ReadOnly CSTR_INI_KEY_FORM_WIDTH As String = "GamenWidth"   '画面横幅
    Public Shared ReadOnly CSTR_INI_KEY_FORM_HIGHT As String = "GamenHeight"  '画面高さ
    Public Shared ReadOnly CSTR_INI_KEY_LOCATION_TOP As String = "GamenTop"   '画面Top位置
    Public Shared ReadOnly CSTR_INI_KEY_LOCATION_LEFT As String = "GamenLeft" '画面Left位置

    '帳票ごとの固有項目保存
    Public Shared ReadOnly CSTR_INI_KEY_SECTION_FIXED As String = "ML61_FIXED_CONDITION"
    ''' <summary>
    ''' These option keys belong to the CSTR_INI_KEY_SECTION_FIXED section. CSTR_INI_PRINTER_LABEL
    ''' is the key whose value pairs with MyPrinterLabel.
    ''' </summary>
    Public Shared ReadOnly CSTR_INI_KEY_PREVIEW As String = "PREVIEW"  'プレビュー
    Public Shared ReadOnly CSTR_INI_KEY_SORT As String = "SORT"  'ソート
    Public Shared ReadOnly CSTR_INI_KEY_INJI_KINGAKU As String = "INJI_KINGAKU"
    Public Shared ReadOnly CSTR_INI_KEY_PAGE_GROUP As String = "PAGE_GROUP"
    Public Shared ReadOnly CSTR_INI_PRINTER_LABEL As String = "PRINTER_LABEL"

    '検索用キー値定義
    Public Shared ReadOnly CSTR_SERCH_HTUNO_F As String = "HtuNo_F"      '発注Ｎｏ（自）
    ''' <summary>
    ''' These strings are the keys of the MyOutputJyoken hashtable, and each _F and _T pair holds
    ''' the two ends of a range. Default Hashtable keys compare case-sensitively, so "BukaNM" and
    ''' "BukaCd" must be written exactly as shown wherever the table is read.
    ''' </summary>
    Public Shared ReadOnly CSTR_SERCH_HTUNO_T As String = "HtuNo_T"      '発注Ｎｏ（至）
    Public Shared ReadOnly CSTR_SERCH_JYUNO_F As String = "JyuNo_F"      '受注Ｎｏ（自）
    Public Shared ReadOnly CSTR_SERCH_JYUNO_T As String = "JyuNo_T"      '受注Ｎｏ（至）
    Public Shared ReadOnly CSTR_SERCH_HTUDATE_F As String = "HtuDate_F"    '発注日付（自）
    Public Shared ReadOnly CSTR_SERCH_HTUDATE_T As String = "HtuDate_T"    '発注日付（至）
    Public Shared ReadOnly CSTR_SERCH_SIIRE As String = "SirskCd"        '仕入先コード
    Public Shared ReadOnly CSTR_SERCH_SIIRE_NM As String = "SirskNm"        '仕入先名
    Public Shared ReadOnly CSTR_SERCH_CHOKU_CD As String = "ChokusoCd"    '直送先CD
    Public Shared ReadOnly CSTR_SERCH_CHOKU_NM As String = "ChokusoNm"    '直送先NM
    Public Shared ReadOnly CSTR_SERCH_TXTCHOKU_NM As String = "TxtChokusoNm"
    Public Shared ReadOnly CSTR_SERCH_JIGYO_INDEX As String = "JigyoIndex"      '事業
    Public Shared ReadOnly CSTR_SERCH_JIGYO_ITEM As String = "JigyoItem"      '事業名
    Public Shared ReadOnly CSTR_SERCH_BUKA As String = "BukaCd"          '部課
    Public Shared ReadOnly CSTR_SERCH_BUKA_NM As String = "BukaNM"          '部課
    Public Shared ReadOnly CSTR_SERCH_TANTO As String = "Tanto"          '担当者
    Public Shared ReadOnly CSTR_SERCH_TANTO_NM As String = "TantoNM"          '担当者
    Public Shared ReadOnly CSTR_SERCH_NONYU_KIJITU_F As String = "NonyuKijitu_F"        '納入希望日付（自）
    Public Shared ReadOnly CSTR_SERCH_NONYU_KIJITU_T As String = "NonyuKijitu_T"        '納入希望日付（至）
    Public Shared ReadOnly CSTR_SERCH_TEKIYO As String = "Tekiyo"          '摘要
    Public Shared ReadOnly CSTR_SERCH_NYUKA As String = "NyukaKbn"        '入荷区分
    Public Shared ReadOnly CSTR_SERCH_SHOHIN As String = "ShohinCd"      '商品コード
    Public Shared ReadOnly CSTR_SERCH_SHOHIN_NM As String = "ShohinNM"      '商品名
    Public Shared ReadOnly CSTR_SERCH_HINNM As String = "HinNm"          '品名
    Public Shared ReadOnly CSTR_SERCH_KENNM As String = "KenNm"          '件名
    Public Shared ReadOnly CSTR_SERCH_BIKO As String = "Biko"          '備考
    Public Shared ReadOnly CSTR_SERCH_MARK As String = "Mark"          '各種業者
    Public Shared ReadOnly CSTR_SERCH_INPUT As String = "Input"          '入力者
    Public Shared ReadOnly CSTR_SERCH_INPUT_NM As String = "InputNM"          '入力者
    ''メッセージ
    Public Shared ReadOnly CMSG_W_PG_LOAD As String = "このアプリケーションを複数起動することはできません。"
    Public Shared ReadOnly CMSG_W_MAIN_MENU As String = "メインメニューから起動してください。"
    Public Shared ReadOnly CMSG_I_NO_DATA As String = "発行データがありません。"
    Public Shared ReadOnly CMSG_I_OUTPUT As String = "現在出力中です。"
    Public Shared ReadOnly CMSG_I_NO_OUTPUT As String = "出力データがありません。再度検索してください。"
    Public Shared ReadOnly CMSG_I_NO_SELECT As String = "出力対象データが選択されていません。" &
        "一覧から出力したいデータを選択してください。"
    Public Shared ReadOnly CMSG_W_CHK_OUTPUT As String = "ラベルの出力チェックが入っていません。"
    Public Shared ReadOnly CMSG_W_PRINTER As String = "出力プリンターが設定されていません。"
    Public Shared ReadOnly CMSG_W_TEMP_FILE As String = "「ラベル」テンプレートファイルが存在しません。"
    Public Shared ReadOnly CMSG_W_STOP_OUTPUT As String = "処理を中止しました。"
    Public Shared ReadOnly CMSG_W_DB_UNYO_SET As String = "運用設定マスタの登録/更新に失敗しました。"
    Public Shared ReadOnly CMSG_W_DB_UNYO_GET As String = "運用設定マスタの取得に失敗しました。"
    Public Shared ReadOnly CMSG_W_IMG_FILE As String = "会社ロゴイメージファイルが存在しません。"
    Public Shared ReadOnly CMSG_W_RANGE_DEN_S As String = "コードの範囲を正しく入力してください。"
    Public Shared ReadOnly CMSG_W_RANGE_MAISU As String = "枚数を入力してください。"
    'VBReportSolution 用レイアウト
    Public Shared ReadOnly CINT_PAGE_MAX_ROW As Integer = 12
    ''' <summary>
    ''' Two layouts are defined: the plain names and the names ending in _2. The page maxima 12 and
    ''' 21 equal the 6×2 and 7×3 grids in the two sheet names below, so the plain set goes with
    ''' CSTR_TEMP_SHEET_NM_LABEL and the _2 set with CSTR_TEMP_SHEET_NM_LABEL_2.
    ''' </summary>
    Public Shared ReadOnly CINT_ROW_DATA As Integer = 2
    Public Shared ReadOnly CINT_COL_DATA As Integer = 6
    Public Shared ReadOnly CINT_DATA_ROW As Integer = 18
    Public Shared ReadOnly CINT_DATA_COL As Integer = 12
    Public Shared ReadOnly CINT_PRINT_ROW As Integer = 70
    Public Shared ReadOnly CINT_PAGE_MAX_ROW_2 As Integer = 21
    Public Shared ReadOnly CINT_ROW_DATA_2 As Integer = 3
    Public Shared ReadOnly CINT_COL_DATA_2 As Integer = 7
    Public Shared ReadOnly CINT_DATA_ROW_2 As Integer = 14
    Public Shared ReadOnly CINT_DATA_COL_2 As Integer = 11
    Public Shared ReadOnly CINT_PRINT_ROW_2 As Integer = 75
    'テンプレートファイル格納パス
    Public Shared ReadOnly CSTR_TEMP_SAVE_FILE_PATH_LABEL As String = "\ラベル"
    ''' <summary>
    ''' A layout change must keep the matching row and column constants in step, so that the labels
    ''' per page still fill the grid.
    ''' </summary>
    Public Shared ReadOnly CSTR_TEMP_SHEET_NM_LABEL As String = "ラベル6×2"
    Public Shared ReadOnly CSTR_TEMP_SHEET_NM_LABEL_2 As String = "ラベル7×3"
    'Sheet用
    Public Shared ReadOnly CINT_VBREP_FMT_MEISAI_FONT_POINT As Integer = 10     '帳票明細部の標準ポイント数
    Public Shared ReadOnly CINT_VBREP_FMT_HEADER_FONT_POINT As Integer = 16     '帳票ヘッダー部の標準ポイント数
    ''' <summary>
    ''' A .NET custom numeric format: 1234567 formats as "1,234,567". Fractions are rounded away,
    ''' and a value such as 0.4 prints as "0".
    ''' </summary>
    Public Shared ReadOnly CSTR_VBREP_FMT_TOCURRENCY As String = "#,##0"
    Public Shared ReadOnly CSTR_VBREP_FMT_TOMMDD As String = "MM/dd"
    Public Shared ReadOnly CSTR_VBREP_FMT_TOSHORT_DATE As String = "yyyy/MM/dd"
    Public Shared ReadOnly CSTR_VBREP_FMT_TOJAP_DATE As String = "gggyy年MM月dd日"
    ''' <summary>
    ''' The % specifier multiplies by 100 before formatting, so 0.1234 formats as "12.34%", and the
    ''' ratio must not be scaled up beforehand.
    ''' </summary>
    Public Shared ReadOnly CSTR_VBREP_FMT_TOPARCENT As String = "##0.00%"

    '起動元親フォームのパラメータ用ハッシュ用パラメータ
    Public Shared ReadOnly CINT_PARAM_WIN_HANDLE As Integer = 1
    ''' <summary>
    ''' Integer keys into the parameter hashtable passed from the parent form. They are kept apart
    ''' from the string keys used for search conditions.
    ''' </summary>
    Public Shared ReadOnly CINT_PARAM_SOKUDEN As Integer = 2
    Public Shared ReadOnly CINT_PARAM_KEY_CODE As Integer = 3

#End Region

End Class
