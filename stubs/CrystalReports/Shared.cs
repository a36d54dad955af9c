// Stand-in for Crystal Reports' CrystalDecisions.Shared namespace: connection/logon info and
// report parameter values, kept as the program hands them over.
using System;
using System.Collections.Generic;

namespace CrystalDecisions.Shared
{
    public enum ConnectionInfoType
    {
        SQL,
        CRQE
    }

    public class ConnectionInfo
    {
        public string ServerName { get; set; }
        public string DatabaseName { get; set; }
        public string UserID { get; set; }
        public string Password { get; set; }
        public bool AllowCustomConnection { get; set; }
        public ConnectionInfoType Type { get; set; }
    }

    public class TableLogOnInfo
    {
        public ConnectionInfo ConnectionInfo { get; set; } = new ConnectionInfo();
    }

    // Marks an element of DataDefinition.ParameterFields.
    public interface IParameterField
    {
    }

    public class ParameterDiscreteValue
    {
        public object Value { get; set; }
    }

    public class ParameterValues
    {
        internal readonly List<ParameterDiscreteValue> Items = new List<ParameterDiscreteValue>();

        public void Add(ParameterDiscreteValue value)
        {
            Items.Add(value);
        }
    }

    public class ParameterField
    {
        public string ParameterFieldName { get; set; }
        public ParameterValues CurrentValues { get; } = new ParameterValues();
    }

    /// <summary>
    /// Keeps its fields in a plain list for the viewer stub to read and offers only Add, whereas
    /// Crystal Reports' ParameterFields is a full indexable collection.
    /// </summary>
    public class ParameterFields
    {
        internal readonly List<ParameterField> Items = new List<ParameterField>();

        public void Add(ParameterField field)
        {
            Items.Add(field);
        }
    }

    public class RequestContext
    {
    }

    public class ExportOptions
    {
    }
}
