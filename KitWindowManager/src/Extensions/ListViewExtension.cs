/*
 * Fills a WinForms ListView from a sequence. The list is cleared first. Each input is then turned
 * into items by a caller-supplied converter run inside a task, and the collected items are added
 * in one batch, sorted and read back. Control calls go through BeginInvoke or Invoke when made
 * from a thread other than the control's, and run directly otherwise. The two overloads share this
 * flow; the second takes a dictionary and lets each entry yield several items.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace KitWindowManager.Extensions
{
    public static class ListViewExtension
    {
        /// <summary>
        /// Returns an empty list when listView or objects is null. A null listView is left
        /// untouched, while a null objects still clears the list.
        /// </summary>
        public static async Task<List<ListViewItem>> PopulateListViewAsync<T>(this ListView listView, Func<T, ListViewItem> func, IEnumerable<T> objects)
        {
            List<ListViewItem> items = new List<ListViewItem>();
            if (listView != null)
            {
                //Limpio el contenido existente
                if (listView.InvokeRequired)
                {
                    // BeginInvoke does not wait, so the method goes on converting objects while
                    // the clear is still queued on the control's thread.
                    listView.BeginInvoke(new MethodInvoker(() =>
                    {
                        listView.BeginUpdate();
                        listView.Items.Clear();
                        listView.Refresh();
                        listView.EndUpdate();
                    }));
                }
                else
                {
                    listView.BeginUpdate();
                    listView.Items.Clear();
                    listView.Refresh();
                    listView.EndUpdate();
                }

                if (objects != null)
                {
                    // A concurrent queue collects the converted items. Each task is awaited before
                    // the next one starts, so the queue holds items in the enumeration order of
                    // objects.
                    ConcurrentQueue<ListViewItem> conQue = new ConcurrentQueue<ListViewItem>();

                    foreach (T obj in objects)
                    {
                        // func runs inside a started task rather than inline. A null result is
                        // skipped, so the converter can drop an object.
                        await Task.Factory.StartNew(() =>
                        {
                            ListViewItem lst = func(obj);
                            if (lst != null)
                            {
                                conQue.Enqueue(lst);
                            }
                        });
                    }
                    if (listView.InvokeRequired)
                    {
                        // Invoke waits for the add to finish, so the items read back below include
                        // the new batch.
                        listView.Invoke(new MethodInvoker(() =>
                        {
                            listView.BeginUpdate();
                            listView.Items.AddRange(conQue.ToArray());
                            // Sort applies whatever sorting the ListView has set up, so the final
                            // order may differ from the queue order.
                            listView.Sort();
                            listView.EndUpdate();
                        }));
                    }
                    else
                    {
                        listView.BeginUpdate();
                        listView.Items.AddRange(conQue.ToArray());
                        listView.Sort();
                        listView.EndUpdate();
                    }
                    // The result is read from the control's Items after sorting, so it holds every
                    // item now in the list, in the control's order.
                    items = listView.Items.Cast<ListViewItem>().ToList();
                }
            }
            return items;
        }

        /// <summary>
        /// Follows the same flow as the overload above, but each dictionary entry maps to a list of
        /// items. A null list adds nothing, and the items of one list keep their order.
        /// </summary>
        public static async Task<List<ListViewItem>> PopulateListViewAsync<T, Y>(this ListView listView, Func<KeyValuePair<T, Y>, List<ListViewItem>> func, Dictionary<T, Y> objects)
        {
            List<ListViewItem> items = new List<ListViewItem>();
            if (listView != null)
            {
                //Limpio el contenido existente
                if (listView.InvokeRequired)
                {
                    listView.BeginInvoke(new MethodInvoker(() =>
                    {
                        listView.BeginUpdate();
                        listView.Items.Clear();
                        listView.Refresh();
                        listView.EndUpdate();
                    }));
                }
                else
                {
                    listView.BeginUpdate();
                    listView.Items.Clear();
                    listView.Refresh();
                    listView.EndUpdate();
                }

                if (objects != null)
                {
                    ConcurrentQueue<ListViewItem> conQue = new ConcurrentQueue<ListViewItem>();

                    foreach (KeyValuePair<T, Y> obj in objects)
                    {
                        await Task.Factory.StartNew(() =>
                        {
                            List<ListViewItem> lst = func(obj);
                            if (lst != null)
                            {
                                foreach (ListViewItem i in lst)
                                {
                                    conQue.Enqueue(i);
                                }
                                
                            }
                        });
                    }
                    if (listView.InvokeRequired)
                    {
                        listView.Invoke(new MethodInvoker(() =>
                        {
                            listView.BeginUpdate();
                            listView.Items.AddRange(conQue.ToArray());
                            listView.Sort();
                            listView.EndUpdate();
                        }));
                    }
                    else
                    {
                        listView.BeginUpdate();
                        listView.Items.AddRange(conQue.ToArray());
                        listView.Sort();
                        listView.EndUpdate();
                    }
                    items = listView.Items.Cast<ListViewItem>().ToList();
                }
            }
            return items;
        }
    }

}
