' 画面配置（右パネルか左パネルか）
Public Enum UserStyle As Integer
    ''' <summary>
    ''' ClsDatFile saves and parses members by name, so renaming one stops older files loading.
    ''' </summary>
    Left
    Right
End Enum
