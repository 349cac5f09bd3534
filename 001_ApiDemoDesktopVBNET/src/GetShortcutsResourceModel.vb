' Shapes a shortcut tree: a top-level resource carries a GUID, display name, ids and checked
' status, and holds shortcut objects that can nest objects of their own type to any depth.
Imports System.Collections.Generic

Public Class ShortcutsResourceModel
    Public Property record_guid As String
    Public Property display_name As String
    Public Property object_id As Long
    Public Property checked_status As Long
    Public Property shortcut_id As Long
    Public Property parent_id As Long
    Public Property is_folder As Boolean
    Public Property shortcutsobject As List(Of ShortcutsObjectModel) = New List(Of ShortcutsObjectModel)
End Class

Public Class ShortcutsObjectModel
    Public Property record_guid As String
    Public Property display_name As String
    Public Property object_id As Long
    Public Property checked_status As Long
    Public Property shortcut_id As Long
    ''' <summary>
    ''' Has no initialiser, so it stays Nothing until assigned and needs a null check when walked.
    ''' </summary>
    Public Property shortcutsobject As List(Of ShortcutsObjectModel)
End Class
