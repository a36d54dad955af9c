// Stand-in for Crystal Reports' CrystalDecisions.CrystalReports.Engine namespace. There is no
// report layout (.rpt) to load, so a report document only keeps what the program hands it:
// parameter values, and logon info for its tables (it has none without a layout).
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        private readonly List<string> parameterNames = new List<string>();
        private readonly Dictionary<string, object> parameterValues =
            new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        public Database Database { get; } = new Database();
        public ReportDefinition ReportDefinition { get; } = new ReportDefinition();
        public DataDefinition DataDefinition { get; } = new DataDefinition();

        public void SetParameterValue(string name, object value)
        {
            if (!parameterValues.ContainsKey(name))
                parameterNames.Add(name);
            parameterValues[name] = value;
        }

        // Closes the report: the parameter values it holds are dropped.
        public void Close()
        {
            parameterNames.Clear();
            parameterValues.Clear();
        }

        // Checks the report's tables against their database; a report without a layout has no tables.
        public void VerifyDatabase()
        {
        }

        // The values set with SetParameterValue, in the order they were first set.
        internal IEnumerable<KeyValuePair<string, object>> ParameterValues()
        {
            foreach (string name in parameterNames)
                yield return new KeyValuePair<string, object>(name, parameterValues[name]);
        }
    }

    public class ReportClass : ReportDocument
    {
        // The embedded layout's name; the program's report classes override it.
        public virtual string ResourceName { get; set; }
    }

    public class Database
    {
        public Tables Tables { get; } = new Tables();
    }

    public class Tables : IEnumerable<Table>
    {
        private readonly List<Table> items = new List<Table>();

        public IEnumerator<Table> GetEnumerator()
        {
            return items.GetEnumerator();
        }

        IEnumerator IEnumerable.GetEnumerator()
        {
            return items.GetEnumerator();
        }
    }

    public class Table
    {
        internal Table(string name, string location)
        {
            Name = name;
            Location = location;
        }

        public string Name { get; }
        public string Location { get; set; }
        public TableLogOnInfo LogOnInfo { get; } = new TableLogOnInfo();

        public void ApplyLogOnInfo(TableLogOnInfo logOnInfo)
        {
            LogOnInfo.ConnectionInfo = logOnInfo.ConnectionInfo;
        }
    }

    public class Section
    {
    }

    public class ReportDefinition
    {
        public ReportObjects<Section> Sections { get; } = new ReportObjects<Section>();
    }

    public class DataDefinition
    {
        public ReportObjects<ParameterFieldDefinition> ParameterFields { get; } =
            new ReportObjects<ParameterFieldDefinition>();
    }

    public class ParameterFieldDefinition : IParameterField
    {
    }

    // A report's sections or parameter fields by position: without a layout, each is made on first use.
    public class ReportObjects<T> where T : new()
    {
        private readonly Dictionary<int, T> items = new Dictionary<int, T>();

        public T this[int index]
        {
            get
            {
                if (index < 0)
                    throw new ArgumentOutOfRangeException(nameof(index));
                if (!items.TryGetValue(index, out T item))
                {
                    item = new T();
                    items.Add(index, item);
                }
                return item;
            }
        }
    }
}
