''' <summary>
''' Holds four shared data tables, created at module start, that any code can read or replace.
''' </summary>
Module Global_Val
    Public dt_g_cus As New DataTable
    Public dt_g_temp As New DataTable
    Public dt_g_letter As New DataTable
    Public dt_g_letter_unsent As New DataTable
End Module
