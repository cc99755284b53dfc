// Stand-in for DevExpress XPO: XPCollection, the objects of one class (optionally filtered),
// loaded from the default session on first use and bindable as a grid's DataSource.
// Own code, written from 003's callers.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using DevExpress.Data.Filtering;

namespace DevExpress.Xpo
{
    public enum CollectionBindingBehavior { AllowNone }

    public partial class XPCollection : Component, IBindingList, ITypedList, ISupportInitialize
    {
        readonly CriteriaOperator criteria;
        List<XPObject> items;

        public XPCollection() { }

        public XPCollection(IContainer container) { container.Add(this); }

        public XPCollection(Type objType) : this(objType, null) { }

        public XPCollection(Type objType, CriteriaOperator theCriteria)
        {
            ObjectType = objType;
            criteria = theCriteria;
        }

        Type objectType;

        public Type ObjectType
        {
            get { return objectType; }
            set { objectType = value; items = null; }
        }

        /// <summary>Stored only: the list never adds or removes through binding.</summary>
        public CollectionBindingBehavior BindingBehavior { get; set; }

        List<XPObject> Items
        {
            get
            {
                if (ObjectType == null) return new List<XPObject>();
                return items ?? (items = XpoDefault.Session.Query(ObjectType, criteria));
            }
        }

        public int Count { get { return Items.Count; } }

        public object this[int index] { get { return Items[index]; } }

        /// <summary>Reads the objects again (from the current default session) and tells bound views.</summary>
        public void Reload()
        {
            items = null;
            var handler = ListChanged;
            if (handler != null) handler(this, new ListChangedEventArgs(ListChangedType.Reset, -1));
        }

        public IEnumerator GetEnumerator() { return Items.GetEnumerator(); }

        // ITypedList: the columns a bound grid shows are the browsable properties of ObjectType.
        public PropertyDescriptorCollection GetItemProperties(PropertyDescriptor[] listAccessors)
        {
            if (ObjectType == null) return new PropertyDescriptorCollection(new PropertyDescriptor[0]);
            return TypeDescriptor.GetProperties(ObjectType, new Attribute[] { BrowsableAttribute.Yes });
        }

        public string GetListName(PropertyDescriptor[] listAccessors) { return ObjectType == null ? "" : ObjectType.Name; }

        /// <summary>
        /// This is raised only by Reload, as a Reset. XPCollection in DevExpress also reports
        /// added, removed and changed items.
        /// </summary>
        public event ListChangedEventHandler ListChanged;

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }

        object IList.this[int index] { get { return Items[index]; } set { throw new NotSupportedException(); } }
        bool IList.IsReadOnly { get { return true; } }
        bool IList.IsFixedSize { get { return true; } }
        bool IList.Contains(object value) { return Items.Contains(value as XPObject); }
        int IList.IndexOf(object value) { return Items.IndexOf(value as XPObject); }
        int IList.Add(object value) { throw new NotSupportedException(); }
        void IList.Insert(int index, object value) { throw new NotSupportedException(); }
        void IList.Remove(object value) { throw new NotSupportedException(); }
        void IList.RemoveAt(int index) { throw new NotSupportedException(); }
        void IList.Clear() { throw new NotSupportedException(); }
        void ICollection.CopyTo(Array array, int index) { ((ICollection)Items).CopyTo(array, index); }
        bool ICollection.IsSynchronized { get { return false; } }
        object ICollection.SyncRoot { get { return this; } }

        bool IBindingList.AllowNew { get { return false; } }
        bool IBindingList.AllowEdit { get { return true; } }
        bool IBindingList.AllowRemove { get { return false; } }
        bool IBindingList.SupportsChangeNotification { get { return true; } }
        bool IBindingList.SupportsSearching { get { return false; } }
        /// <summary>
        /// XPCollection in DevExpress supports sorting, through its Sorting property and bound
        /// grids. Here ApplySort throws, so rows keep the OID order that Read gives.
        /// </summary>
        bool IBindingList.SupportsSorting { get { return false; } }
        bool IBindingList.IsSorted { get { return false; } }
        PropertyDescriptor IBindingList.SortProperty { get { return null; } }
        ListSortDirection IBindingList.SortDirection { get { return ListSortDirection.Ascending; } }
        object IBindingList.AddNew() { throw new NotSupportedException(); }
        void IBindingList.AddIndex(PropertyDescriptor property) { }
        void IBindingList.RemoveIndex(PropertyDescriptor property) { }
        void IBindingList.ApplySort(PropertyDescriptor property, ListSortDirection direction) { throw new NotSupportedException(); }
        void IBindingList.RemoveSort() { throw new NotSupportedException(); }
        int IBindingList.Find(PropertyDescriptor property, object key) { throw new NotSupportedException(); }
    }

    public partial class XPCollection<T> : XPCollection where T : XPObject
    {
        public XPCollection() : base(typeof(T)) { }
    }
}
