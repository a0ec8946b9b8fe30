' Stand-in for the maker's ExchangeDataAccessLib (not in the tree): the import status values the program passes on.
Namespace Global.ExchangeDataAccessLib

    Public Enum DataStatus
        STS_OK_IMPORT_SBS
        STS_NG_IMPORT_SBS
        ImportError
        UpdateInfo
    End Enum

End Namespace
