// Stand-in for DevExpress XPO criteria: CriteriaOperator.Parse for "Prop = ? and Prop = ?" with
// positional parameters, the only form 003 uses. Own code, written from 003's callers.
using System;
using System.Collections.Generic;
using System.Text.RegularExpressions;

namespace DevExpress.Data.Filtering
{
    public partial class CriteriaOperator
    {
        internal readonly List<string> Properties = new List<string>();
        internal readonly List<object> Values = new List<object>();

        public static CriteriaOperator Parse(string criteria, params object[] parameters)
        {
            var result = new CriteriaOperator();
            foreach (string part in Regex.Split(criteria.Trim(), @"\s+and\s+", RegexOptions.IgnoreCase))
            {
                Match m = Regex.Match(part, @"^\[?(\w+)\]?\s*=\s*\?$");
                // DevExpress parses the whole criteria language, while here any part other than
                // "Prop = ?" throws.
                if (!m.Success) throw new ArgumentException("Unsupported criteria: " + part);
                result.Properties.Add(m.Groups[1].Value);
            }
            if (parameters == null || parameters.Length != result.Properties.Count)
                throw new ArgumentException("The criteria needs " + result.Properties.Count + " parameters: " + criteria);
            result.Values.AddRange(parameters);
            return result;
        }
    }
}
