Namespace ObredexCommon.Obredex.Enums
    ''' <summary>
    ''' Which program owns the stock tables: the ERP itself (STKKART) or UTS (TBLSTSABIT).
    ''' </summary>
    Public Enum Uygulama
        Eta = 0
        UTS = 1
    End Enum

    ''' <summary>
    ''' ERP module codes, as stored in ADRMODUL and BASMODUL. The value is written into SQL text,
    ''' so it must stay the stored code.
    ''' </summary>
    Public Enum Moduller
        Siparis = 2
    End Enum
End Namespace
