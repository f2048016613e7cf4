' Holds state shared across the TextBoxPanel partial class files, with no behaviour of its own.
Imports DevExpress.XtraEditors.Repository

Partial Public Class TextBoxPanel

    Private _Memo As RepositoryItemMemoEdit
    Private mstrID As String
    Private mstrDBText As String
    Private _Panel As DevExpress.XtraEditors.PanelControl

End Class
