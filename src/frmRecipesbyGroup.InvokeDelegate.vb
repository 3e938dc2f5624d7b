' Adds a parameterless delegate type to the frmRecipesbyGroup form class.
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmRecipesbyGroup
    Inherits System.Windows.Forms.Form

    Delegate Sub InvokeDelegate()
End Class
