''' <summary>
''' 設定インターフェイス
''' </summary>
Public Interface IMasterSetting

    ''' <summary>
    ''' データ読込
    ''' </summary>
    Sub Load_Data()

    ''' <summary>
    ''' データ保存
    ''' </summary>
    Sub Save_Data()

End Interface
