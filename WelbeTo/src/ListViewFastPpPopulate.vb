' Clears a ListView and refills it with one item built per input object, marshalling each ListView
' call to the control's UI thread when needed. The builder function runs on a thread-pool task per
' object, and each task is awaited before the next starts, so the queue receives items in input
' order. The batch is then added in one AddRange and sorted, and the view's items are returned.
Imports System.Collections.Concurrent

Public Class ListViewFastPpPopulate

    Public Async Shared Function PopulateListView(Of T As {New, Class})(listView As ListView, funcListViewItemForEachObject As Func(Of T, ListViewItem), listItems As IEnumerable(Of T)) As Task(Of List(Of ListViewItem))

        Dim lvItemList = New List(Of ListViewItem)()

        If listView IsNot Nothing Then

            'bulk add items
            Dim chunkToAdd As New ConcurrentQueue(Of ListViewItem)()

            If listView.InvokeRequired Then
                ' BeginInvoke does not wait, but the later Invoke is queued behind it on the same
                ' UI thread, so the clear runs before the items are added.
                listView.BeginInvoke(
                                Sub()
                                    listView.BeginUpdate()
                                    listView.Items.Clear()
                                    listView.Refresh()
                                    listView.EndUpdate()
                                End Sub)
            Else
                listView.BeginUpdate()
                listView.Items.Clear()
                listView.Refresh()
                listView.EndUpdate()
            End If

            ' With no input the view is only cleared and an empty list is returned. A Nothing
            ' listView also gives an empty list.
            If listItems IsNot Nothing Then

                Dim count = listItems.Count()

                For Each obj As T In listItems
                    Await Task.Factory.StartNew(Sub()
                                                    Dim lvItem = funcListViewItemForEachObject(obj)
                                                    ' Objects whose builder returns Nothing are skipped,
                                                    ' so three inputs with one Nothing give two items.
                                                    If lvItem IsNot Nothing Then
                                                        chunkToAdd.Enqueue(lvItem)
                                                    End If
                                                End Sub)
                Next


                If listView.InvokeRequired Then
                    listView.Invoke(
                                   Sub()
                                       listView.BeginUpdate()
                                       listView.Items.AddRange(chunkToAdd.ToArray)
                                       listView.Sort()
                                       listView.EndUpdate()
                                       ' Read after Sort, so the returned order follows the view's
                                       ' sorting, not the input order.
                                       lvItemList = listView.Items.Cast(Of ListViewItem).ToList()
                                   End Sub)
                Else
                    listView.BeginUpdate()
                    listView.Items.AddRange(chunkToAdd.ToArray)
                    listView.Sort()
                    listView.EndUpdate()
                    lvItemList = listView.Items.Cast(Of ListViewItem).ToList()
                End If
            End If

        End If

        Return lvItemList
    End Function

End Class
