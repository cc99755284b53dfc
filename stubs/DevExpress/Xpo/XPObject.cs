// Stand-in for DevExpress XPO: the persistent base class and the attributes 003 uses.
// Own code, written from 003's callers.
using System;
using System.ComponentModel;

namespace DevExpress.Xpo
{
    /// <summary>A persistent object: one row of the table named after its class, key in Oid.</summary>
    public partial class XPObject
    {
        public XPObject() : this(XpoDefault.Session) { }

        public XPObject(Session session)
        {
            Session = session;
            if (session.IsLoading) return;
            session.Created(this);
            AfterConstruction();
        }

        [Browsable(false)]
        public Session Session { get; private set; }

        public int Oid { get; internal set; }

        public virtual void AfterConstruction() { }

        protected virtual void OnLoaded() { }

        protected virtual void OnSaving() { }

        internal void RaiseLoaded() { OnLoaded(); }

        internal void RaiseSaving() { OnSaving(); }

        public void Save() { Session.Save(this); }

        public void Delete() { Session.Delete(this); }

        public void Reload() { Session.Reload(this); }

        protected bool SetPropertyValue<T>(string propertyName, ref T propertyValueHolder, T newValue)
        {
            if (Equals(propertyValueHolder, newValue)) return false;
            propertyValueHolder = newValue;
            return true;
        }
    }

    /// <summary>The property gets no column.</summary>
    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field)]
    public partial class NonPersistentAttribute : Attribute { }

    /// <summary>Column size of a string property (default 100; SQLite does not enforce it).</summary>
    [AttributeUsage(AttributeTargets.Property | AttributeTargets.Field)]
    public partial class SizeAttribute : Attribute
    {
        public SizeAttribute(int size) { Size = size; }
        public int Size { get; private set; }
    }
}
