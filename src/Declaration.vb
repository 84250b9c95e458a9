''' <summary>
''' Shared caption text and small numbered codes for the calling screen, file-list columns, delete
''' and display options, name type, order type, delete-button state, blank-entry option and whether
''' the own or partner company is shown.
''' </summary>
Public Module Declaration

    'メッセージボックス、InputBoxキャプション
    Public Const MSG_CAPTION As String = "メッセージ"

    Enum enCALLFORM
        MENU = 1                'メニュー
        ''' <summary>
        ''' Members without a value continue from the previous one, so AGREEMENTLIST is 2.
        ''' </summary>
        AGREEMENTLIST           '契約一覧
    End Enum

    Enum enFILELIST
        ''' <summary>
        ''' The following members count on from zero, so LASTUPDATE through DEL_FLAG are 1 to 6 and
        ''' can serve as column positions.
        ''' </summary>
        NAME = 0                'ファイル名
        LASTUPDATE              '最終更新日
        PATH                    '保存パス
        FILE_FLAG               '保存ファイルフラグ
        ADD_FLAG                '新規追加フラグ
        ADD_PATH                '新規追加パス
        DEL_FLAG                '削除フラグ
    End Enum

    Enum enDELTYPE

        USE = 0
        ALL = 1
    End Enum

    Enum enDISPLAYRELATIONSHIP

        CONTROL = 1
        ALL = 2

    End Enum

    Enum enNAMETYPE

        KANA = 1
        KANJI = 2

    End Enum

    Enum enORDERTYPE
        SALES = 1
        PURCHASE = 2
        OTHER = 3
    End Enum

    Enum enDELETE

        NON = 0        '未押下
        DEL = 1        '押下


    End Enum

    Enum enBLANK

        NON = 0        '追加しない
        ADD = 1        '追加する


    End Enum

    Enum enOWNCOMPANY

        INVISIBLE = 0       '自社非表示
        VISIBLE = 1       '自社表示

    End Enum

    Enum enPARTNERCOMPANY

        INVISIBLE = 0       '相手非表示
        VISIBLE = 1       '相手表示

    End Enum


End Module
