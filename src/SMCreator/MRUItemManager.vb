' Keeps a most-recently-used list of opened items as check-edit entries in a DevExpress bar
' container, newest first and capped at the MaxMRU setting. Add and item clicks both pass through
' Touch, which moves the entry to the front, disposes entries past the cap and rebuilds the
' container's links through UpdateList. LoadMRU replays the stored setting oldest first so the
' newest ends on top, and SaveMRU writes captions back in list order. Clicking an entry opens the
' file named by its caption on the main form, unless that form reports it already open.
Option Strict On
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars

Namespace SMCreator
Public Class MRUItemManager
    Private _manager As BarManager
    Private _items As List(Of BarEditItem)
    Private _count As Integer

    Private _checkEdit As RepositoryItemCheckEdit
    Private _container As BarLinkContainerItem

    Public Sub New(ByVal manager As BarManager, ByVal container As BarLinkContainerItem)


        Me._manager = manager
        Me._items = New List(Of BarEditItem)()
        ' The cap is read once here, so a later change to MaxMRU only affects a newly built
        ' manager.
        Me._count = My.Settings.MaxMRU
        Me._checkEdit = New RepositoryItemCheckEdit()
        Me._checkEdit.Caption = ""
        Me._checkEdit.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        manager.RepositoryItems.Add(Me._checkEdit)
        Me._container = container
    End Sub

    Public Sub Add(ByVal obj As Object)
        If obj Is Nothing Then Return
        Dim item As BarEditItem = Nothing
        For i As Integer = 0 To Me._items.Count - 1
            ' Entries match by Object.Equals on Tag, so adding a value already listed reuses its
            ' item and only moves it to the front.
            If Object.Equals(Me._items(i).Tag, obj) Then
                item = Me._items(i)
                Exit For
            End If
        Next i
        If item Is Nothing Then
            item = New BarEditItem()
            Me._manager.Items.Add(item)
            item.AutoFillWidth = True
            ' The caption doubles as the name that SetCheck opens and SaveMRU stores.
            item.Caption = obj.ToString()
            item.Tag = obj
            item.EditValue = False
            AddHandler item.ItemClick, AddressOf Me.SetCheck
            Me._items.Add(item)
        End If
        Touch(item)
    End Sub

    Private Sub SetCheck(ByVal sender As Object, ByVal e As ItemClickEventArgs)
        e.Item.Manager.CloseMenus()
        Try
            Touch(TryCast(e.Item, BarEditItem))
            If Not My.Forms.frmSMC.CheckOpenItems(e.Item.Caption) Then
                My.Forms.frmSMC.OpenSitemapfile(e.Item.Caption, "")
            End If
        Catch ex As Exception
            My.Forms.frmSMC.doError(ex, "Error on item click event, unable to set MRU item check style.")
        End Try


    End Sub

    Public Sub LoadMRU()
        Dim TMRU As System.Collections.Specialized.StringCollection
        TMRU = My.Settings.MRU

        Try
            ' The list is stored newest first, so it is added oldest first.
            For i As Integer = TMRU.Count - 1 To 0 Step -1
                If TMRU.Item(i) <> "" Then
                    Me.Add(TMRU.Item(i))
                End If
            Next
        Catch ex As Exception
            My.Forms.frmSMC.doError(ex, "Error loading MRU for items.")
        End Try
    End Sub


    Public Sub SaveMRU()
        Dim ResultingMRU As System.Collections.Specialized.StringCollection = My.Settings.MRU
        Try
            ResultingMRU.Clear()
            For Each m_item As BarEditItem In Me._items
                ResultingMRU.Add(m_item.Caption)
            Next
            My.Settings.MRU = ResultingMRU
            My.Settings.Save()
        Catch ex As Exception
            My.Forms.frmSMC.doError(ex, "Error Saving MRU for items.")
        End Try
    End Sub
    Protected Sub Touch(ByVal item As BarEditItem)
        Try

            Me._items.Remove(item)
            Me._items.Insert(0, item)
            Dim to_remove As Integer = Me._items.Count - 1
            ' For example, with a cap of 3 and 4 items after the insert, index 3 is removed and
            ' disposed, leaving 3; with a cap of 0 even the item just moved to the front is
            ' removed.
            While Me._items.Count > Me._count AndAlso to_remove >= 0
                Dim last As BarEditItem = Me._items(to_remove)
                Me._items.RemoveAt(to_remove)
                last.Dispose()
                to_remove -= 1
            End While
            Me.UpdateList()

        Catch ex As Exception
            My.Forms.frmSMC.doError(ex, "Error saving settings to file")
        End Try
    End Sub

    Public Sub UpdateList()
        ' Links are cleared and re-added in list order so the menu shows the newest entry first.
        Me._container.ItemLinks.Clear()
        For i As Integer = 0 To Me._items.Count - 1
            Me._container.AddItem(Me._items(i))
        Next i
    End Sub

End Class
End Namespace
