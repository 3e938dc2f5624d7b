Option Explicit On
Option Strict On

Module modEnums

    ''' <summary>
    ''' Explicit values keep these numbers stable if members are reordered.
    ''' </summary>
    Enum EnvTemplateImportMethod
        WeightedAvg = 0
        LinearInterpolation = 1
    End Enum

    Enum RefreshWhat
        None
        Selectors
        ReDraw
        ReLoad
    End Enum

    Enum DBGetWhichRows
        OneRow
        AllRows
    End Enum

    ''' <summary>
    ''' None is 0, the default of an unset variable; inserting a member renumbers all after it.
    ''' </summary>
    Enum DBSortOrder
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
