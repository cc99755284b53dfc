// Stand-in for DevExpress XPO: Session (identity map, immediate writes, transactions) and
// UnitOfWork (writes its new and saved objects at CommitChanges). Own code, written from 003's callers.
using System;
using System.Collections.Generic;
using System.Linq;
using DevExpress.Data.Filtering;
using DevExpress.Xpo.DB.Exceptions;

namespace DevExpress.Xpo
{
    public partial class Session : IDisposable
    {
        readonly SimpleDataLayer layer;
        readonly Dictionary<Tuple<Type, int>, XPObject> loaded = new Dictionary<Tuple<Type, int>, XPObject>();
        List<XPObject> insertedInTransaction;
        internal bool IsLoading;

        internal Session(SimpleDataLayer layer) { this.layer = layer; }

        internal SimpleDataLayer Layer
        {
            get
            {
                if (layer == null) throw new UnableToOpenDatabaseException("No database is open (XpoDefault.DataLayer is null).", null);
                return layer;
            }
        }

        public object GetObjectByKey(Type classInfo, object id)
        {
            XPObject obj;
            if (loaded.TryGetValue(Tuple.Create(classInfo, Convert.ToInt32(id)), out obj)) return obj;
            return Query(classInfo, "\"OID\" = @p0", new object[] { id }).FirstOrDefault();
        }

        public void BeginTransaction()
        {
            if (Layer.Transaction != null) throw new InvalidOperationException("A transaction is already running.");
            Layer.Transaction = Layer.Connection.BeginTransaction();
            insertedInTransaction = new List<XPObject>();
        }

        public void CommitTransaction()
        {
            Layer.Transaction.Commit();
            Layer.Transaction = null;
            insertedInTransaction = null;
        }

        /// <summary>Undoes the writes; objects inserted meanwhile become new (unsaved) again.</summary>
        public void RollbackTransaction()
        {
            if (Layer.Transaction == null) return;
            Layer.Transaction.Rollback();
            Layer.Transaction = null;
            foreach (var obj in insertedInTransaction)
            {
                loaded.Remove(Tuple.Create(obj.GetType(), obj.Oid));
                obj.Oid = 0;
            }
            insertedInTransaction = null;
        }

        public void Delete(object theObject)
        {
            var obj = (XPObject)theObject;
            if (obj.Oid <= 0) return;
            Layer.EnsureTable(obj.GetType());
            // XPO's XPObject uses deferred deletion by default and marks the row through a
            // GCRecord column. This stub removes the row at once.
            using (var cmd = Layer.Command("DELETE FROM " + SimpleDataLayer.Quote(obj.GetType().Name) + " WHERE \"OID\" = @p0", new object[] { obj.Oid }))
                cmd.ExecuteNonQuery();
            loaded.Remove(Tuple.Create(obj.GetType(), obj.Oid));
        }

        internal virtual void Created(XPObject obj) { }

        internal virtual void Save(XPObject obj)
        {
            obj.RaiseSaving();
            Write(obj);
        }

        /// <summary>INSERT for a new object, UPDATE of every persistent property otherwise.</summary>
        internal void Write(XPObject obj)
        {
            Type type = obj.GetType();
            Layer.EnsureTable(type);
            var props = SimpleDataLayer.PersistentProperties(type);
            var values = props.Select(p => p.GetValue(obj, null)).ToList();
            string table = SimpleDataLayer.Quote(type.Name);
            if (obj.Oid <= 0)
            {
                string sql = props.Length == 0 ? "INSERT INTO " + table + " DEFAULT VALUES"
                    : "INSERT INTO " + table + " (" + string.Join(", ", props.Select(p => SimpleDataLayer.Quote(p.Name)))
                      + ") VALUES (" + string.Join(", ", props.Select((p, i) => "@p" + i)) + ")";
                using (var cmd = Layer.Command(sql, values)) cmd.ExecuteNonQuery();
                using (var cmd = Layer.Command("SELECT last_insert_rowid()", new object[0]))
                    obj.Oid = Convert.ToInt32(cmd.ExecuteScalar());
                loaded[Tuple.Create(type, obj.Oid)] = obj;
                if (insertedInTransaction != null) insertedInTransaction.Add(obj);
            }
            else if (props.Length > 0)
            {
                values.Add(obj.Oid);
                string sql = "UPDATE " + table + " SET " + string.Join(", ", props.Select((p, i) => SimpleDataLayer.Quote(p.Name) + " = @p" + i))
                             + " WHERE \"OID\" = @p" + props.Length;
                using (var cmd = Layer.Command(sql, values)) cmd.ExecuteNonQuery();
            }
        }

        internal void Reload(XPObject obj)
        {
            if (obj.Oid <= 0) return;
            Read(obj.GetType(), "\"OID\" = @p0", new object[] { obj.Oid }, obj);
        }

        internal List<XPObject> Query(Type type, CriteriaOperator criteria)
        {
            if (criteria == null) return Query(type, null, new object[0]);
            var names = SimpleDataLayer.PersistentProperties(type).Select(p => p.Name).ToList();
            var where = new List<string>();
            var values = new List<object>();
            for (int i = 0; i < criteria.Properties.Count; i++)
            {
                string name = criteria.Properties[i];
                if (!names.Contains(name)) throw new InvalidOperationException("Unknown property in criteria: " + name);
                if (criteria.Values[i] == null) where.Add(SimpleDataLayer.Quote(name) + " IS NULL");
                else
                {
                    where.Add(SimpleDataLayer.Quote(name) + " = @p" + values.Count);
                    values.Add(criteria.Values[i]);
                }
            }
            return Query(type, string.Join(" AND ", where), values);
        }

        List<XPObject> Query(Type type, string where, IList<object> values)
        {
            return Read(type, where, values, null);
        }

        /// <summary>Reads rows; a row already loaded in this session gives its object back (refreshed only for <paramref name="refresh"/>).</summary>
        List<XPObject> Read(Type type, string where, IList<object> values, XPObject refresh)
        {
            Layer.EnsureTable(type);
            var props = SimpleDataLayer.PersistentProperties(type);
            var result = new List<XPObject>();
            var fresh = new List<XPObject>();
            string sql = "SELECT * FROM " + SimpleDataLayer.Quote(type.Name) + (string.IsNullOrEmpty(where) ? "" : " WHERE " + where) + " ORDER BY \"OID\"";
            using (var cmd = Layer.Command(sql, values))
            using (var r = cmd.ExecuteReader())
            {
                while (r.Read())
                {
                    int oid = Convert.ToInt32(r["OID"]);
                    var key = Tuple.Create(type, oid);
                    XPObject obj;
                    if (!loaded.TryGetValue(key, out obj))
                    {
                        IsLoading = true;
                        try { obj = (XPObject)Activator.CreateInstance(type, this); }
                        finally { IsLoading = false; }
                        obj.Oid = oid;
                        loaded[key] = obj;
                    }
                    else if (obj != refresh)
                    {
                        result.Add(obj);
                        continue;
                    }
                    foreach (var p in props) p.SetValue(obj, SimpleDataLayer.FromDb(r[p.Name], p.PropertyType), null);
                    fresh.Add(obj);
                    result.Add(obj);
                }
            }
            foreach (var obj in fresh) obj.RaiseLoaded();
            return result;
        }

        public virtual void Dispose() { }
    }

    public partial class UnitOfWork : Session
    {
        readonly List<XPObject> pending = new List<XPObject>();

        public UnitOfWork() : base(XpoDefault.DataLayer) { }

        internal override void Created(XPObject obj) { pending.Add(obj); }

        /// <summary>
        /// XPO's UnitOfWork also saves every loaded object whose properties changed. Here only
        /// objects made in this unit or passed to Save are written, so an edited object that was
        /// never saved is lost at CommitChanges.
        /// </summary>
        internal override void Save(XPObject obj)
        {
            if (!pending.Contains(obj)) pending.Add(obj);
        }

        /// <summary>Writes the objects made or saved in this unit, in one transaction (or in the running one).</summary>
        public void CommitChanges()
        {
            bool own = Layer.Transaction == null;
            if (own) BeginTransaction();
            try
            {
                foreach (var obj in pending.ToList())
                {
                    obj.RaiseSaving();
                    Write(obj);
                }
                if (own) CommitTransaction();
                pending.Clear();
            }
            catch
            {
                if (own) RollbackTransaction();
                throw;
            }
        }

        public override void Dispose() { pending.Clear(); }
    }
}
