Partial Class frmFeedPricing
    Inherits System.Windows.Forms.Form

    Public Enum ClickedCellType
        NormalCell
        RowHeader
        ColumnHeader
        OtherCell
    End Enum


End Class
