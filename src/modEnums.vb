' Enums select an import method, what to refresh, how many rows to fetch and a sort order, and
' number the excluded sections of the edit-feed dialog.
Option Explicit On
Option Strict On

Module modEnums

    Enum EnvTemplateImportMethod
        WeightedAvg = 0
        LinearInterpolation = 1
    End Enum

    Enum RefreshWhat
        None
        Selectors
        ReDraw
        ReLoad
        DataSet
        DataEnv
    End Enum

    ''' <summary>
    ''' Bit positions in My.Settings.Feeds_Edit_Dialog_Excluded_Sections, in the edit-feed dialog's section order.
    ''' </summary>
    Enum Feeds_Edit_Dialog_Excluded_Sections
        ''' <summary>
        ''' A section's mask is 1 shifted left by its value, so Tabular (5) is 32.
        ''' </summary>
        General_Info = 0
        Common_Edits = 1
        MinVit = 2
        FA = 3
        Int_Dig = 4
        Tabular = 5
        Other = 6
    End Enum

    Enum DBGetWhichRows
        OneRow
        AllRows
    End Enum

    Enum DBSortOrder
        ''' <summary>
        ''' Zero makes None the default of an unassigned sort order.
        ''' </summary>
        None = 0
        DateAscending
        DateDescending
        NameAscending
        NameDescending
        LastUpdateAscending
        LastUpdateDescending
        IndexAscending
        IndexDescending
        PriceAscending
        PriceDescending
        FeedTypeThenNameAscending
        FeedTypeThenNameDescending
    End Enum

End Module
