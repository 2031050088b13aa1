''' <summary>
''' Holds the chosen frequency axis unit: automatic, Hz or CPM.
''' </summary>
Friend Structure StrCasConfig

    Public EjeFrec As EnumTipoEje

    Public Enum EnumTipoEje
        Automatico = 0
        Hz = 1
        CPM = 2
    End Enum

End Structure
