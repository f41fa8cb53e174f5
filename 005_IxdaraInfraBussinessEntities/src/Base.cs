using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Runtime.Serialization;
using System.Xml;
using System.Xml.Schema;
using System.Xml.Serialization;

namespace Ixdara.Infra.BussinessEntities
{
    [Serializable]
    [DesignerCategory("code")]
    [ToolboxItem(true)]
    [XmlSchemaProvider("GetTypedDataSetSchema")]
    [XmlRoot("IxdaraBaseDS")]
    [System.ComponentModel.Design.HelpKeyword("vs.data.DataSet")]
    [System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
    public class IxdaraBaseDS : DataSet
    {
        private ErrorsDataTable tableErrors;

        private SchemaSerializationMode _schemaSerializationMode = SchemaSerializationMode.IncludeSchema;

        [System.Diagnostics.DebuggerNonUserCode]
        public IxdaraBaseDS()
        {
            this.BeginInit();
            this.InitClass();
            CollectionChangeEventHandler schemaChangedHandler = new CollectionChangeEventHandler(this.SchemaChanged);
            base.Tables.CollectionChanged += schemaChangedHandler;
            base.Relations.CollectionChanged += schemaChangedHandler;
            this.EndInit();
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected IxdaraBaseDS(SerializationInfo info, StreamingContext context, bool constructSchema)
            : base(info, context, constructSchema)
        {
            if (this.IsBinarySerialized(info, context))
            {
                this.InitVars(false);
                CollectionChangeEventHandler schemaChangedHandler1 = new CollectionChangeEventHandler(this.SchemaChanged);
                this.Tables.CollectionChanged += schemaChangedHandler1;
                this.Relations.CollectionChanged += schemaChangedHandler1;
                return;
            }
            string strSchema = (string)info.GetValue("XmlSchema", typeof(string));
            XmlTextReader schemaReader = new XmlTextReader(new StringReader(strSchema));
            schemaReader.XmlResolver = null;
            if (this.DetermineSchemaSerializationMode(info, context) == SchemaSerializationMode.IncludeSchema)
            {
                DataSet ds = new DataSet();
                ds.ReadXmlSchema(schemaReader);
                if (ds.Tables["Errors"] != null)
                {
                    base.Tables.Add(new ErrorsDataTable(ds.Tables["Errors"]));
                }
                this.DataSetName = ds.DataSetName;
                this.Prefix = ds.Prefix;
                this.Namespace = ds.Namespace;
                this.Locale = ds.Locale;
                this.CaseSensitive = ds.CaseSensitive;
                this.EnforceConstraints = ds.EnforceConstraints;
                this.Merge(ds, false, MissingSchemaAction.Add);
                this.InitVars();
            }
            else
            {
                this.ReadXmlSchema(schemaReader);
            }
            this.GetSerializationData(info, context);
            CollectionChangeEventHandler schemaChangedHandler = new CollectionChangeEventHandler(this.SchemaChanged);
            base.Tables.CollectionChanged += schemaChangedHandler;
            this.Relations.CollectionChanged += schemaChangedHandler;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public ErrorsDataTable Errors
        {
            get { return this.tableErrors; }
        }

        [System.Diagnostics.DebuggerNonUserCode]
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public override SchemaSerializationMode SchemaSerializationMode
        {
            get { return this._schemaSerializationMode; }
            set { this._schemaSerializationMode = value; }
        }

        [System.Diagnostics.DebuggerNonUserCode]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public new DataTableCollection Tables
        {
            get { return base.Tables; }
        }

        [System.Diagnostics.DebuggerNonUserCode]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public new DataRelationCollection Relations
        {
            get { return base.Relations; }
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected override void InitializeDerivedDataSet()
        {
            this.BeginInit();
            this.InitClass();
            this.EndInit();
        }

        [System.Diagnostics.DebuggerNonUserCode]
        public override DataSet Clone()
        {
            IxdaraBaseDS cln = (IxdaraBaseDS)base.Clone();
            cln.InitVars();
            cln.SchemaSerializationMode = this.SchemaSerializationMode;
            return cln;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected override bool ShouldSerializeTables()
        {
            return false;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected override bool ShouldSerializeRelations()
        {
            return false;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected override void ReadXmlSerializable(XmlReader reader)
        {
            if (this.DetermineSchemaSerializationMode(reader) == SchemaSerializationMode.IncludeSchema)
            {
                this.Reset();
                DataSet ds = new DataSet();
                ds.ReadXml(reader);
                if (ds.Tables["Errors"] != null)
                {
                    base.Tables.Add(new ErrorsDataTable(ds.Tables["Errors"]));
                }
                this.DataSetName = ds.DataSetName;
                this.Prefix = ds.Prefix;
                this.Namespace = ds.Namespace;
                this.Locale = ds.Locale;
                this.CaseSensitive = ds.CaseSensitive;
                this.EnforceConstraints = ds.EnforceConstraints;
                this.Merge(ds, false, MissingSchemaAction.Add);
                this.InitVars();
            }
            else
            {
                this.ReadXml(reader);
                this.InitVars();
            }
        }

        [System.Diagnostics.DebuggerNonUserCode]
        protected override XmlSchema GetSchemaSerializable()
        {
            MemoryStream stream = new MemoryStream();
            this.WriteXmlSchema(new XmlTextWriter(stream, null));
            stream.Position = 0;
            return XmlSchema.Read(new XmlTextReader(stream), null);
        }

        [System.Diagnostics.DebuggerNonUserCode]
        internal void InitVars()
        {
            this.InitVars(true);
        }

        [System.Diagnostics.DebuggerNonUserCode]
        internal void InitVars(bool initTable)
        {
            this.tableErrors = (ErrorsDataTable)base.Tables["Errors"];
            if (initTable == true)
            {
                if (this.tableErrors != null)
                {
                    this.tableErrors.InitVars();
                }
            }
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private void InitClass()
        {
            this.DataSetName = "IxdaraBaseDS";
            this.Prefix = "";
            this.EnforceConstraints = true;
            this.SchemaSerializationMode = SchemaSerializationMode.IncludeSchema;
            this.tableErrors = new ErrorsDataTable();
            base.Tables.Add(this.tableErrors);
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private bool ShouldSerializeErrors()
        {
            return false;
        }

        [System.Diagnostics.DebuggerNonUserCode]
        private void SchemaChanged(object sender, CollectionChangeEventArgs e)
        {
            if (e.Action == CollectionChangeAction.Remove)
            {
                this.InitVars();
            }
        }

        [System.Diagnostics.DebuggerNonUserCode]
        public static XmlSchemaComplexType GetTypedDataSetSchema(XmlSchemaSet xs)
        {
            IxdaraBaseDS ds = new IxdaraBaseDS();
            XmlSchemaComplexType type = new XmlSchemaComplexType();
            XmlSchemaSequence sequence = new XmlSchemaSequence();
            xs.Add(ds.GetSchemaSerializable());
            XmlSchemaAny any = new XmlSchemaAny();
            any.Namespace = ds.Namespace;
            sequence.Items.Add(any);
            type.Particle = sequence;
            return type;
        }

        public delegate void ErrorsRowChangeEventHandler(object sender, ErrorsRowChangeEvent e);

        [Serializable]
        [XmlSchemaProvider("GetTypedTableSchema")]
        [System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class ErrorsDataTable : DataTable, IEnumerable
        {
            private DataColumn columnerror_name;

            private DataColumn columnerror_code;

            private DataColumn columnerror_text;

            [System.Diagnostics.DebuggerNonUserCode]
            public ErrorsDataTable()
            {
                this.TableName = "Errors";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            internal ErrorsDataTable(DataTable table)
            {
                this.TableName = table.TableName;
                if (table.CaseSensitive != table.DataSet.CaseSensitive)
                {
                    this.CaseSensitive = table.CaseSensitive;
                }
                if (table.Locale.ToString() != table.DataSet.Locale.ToString())
                {
                    this.Locale = table.Locale;
                }
                if (table.Namespace != table.DataSet.Namespace)
                {
                    this.Namespace = table.Namespace;
                }
                this.Prefix = table.Prefix;
                this.MinimumCapacity = table.MinimumCapacity;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected ErrorsDataTable(SerializationInfo info, StreamingContext context)
                : base(info, context)
            {
                this.InitVars();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public DataColumn error_nameColumn
            {
                get { return this.columnerror_name; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public DataColumn error_codeColumn
            {
                get { return this.columnerror_code; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public DataColumn error_textColumn
            {
                get { return this.columnerror_text; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            [Browsable(false)]
            public int Count
            {
                get { return this.Rows.Count; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public ErrorsRow this[int index]
            {
                get { return (ErrorsRow)this.Rows[index]; }
            }

            public event ErrorsRowChangeEventHandler ErrorsRowChanging;

            public event ErrorsRowChangeEventHandler ErrorsRowChanged;

            public event ErrorsRowChangeEventHandler ErrorsRowDeleting;

            public event ErrorsRowChangeEventHandler ErrorsRowDeleted;

            [System.Diagnostics.DebuggerNonUserCode]
            public void AddErrorsRow(ErrorsRow row)
            {
                this.Rows.Add(row);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public ErrorsRow AddErrorsRow(string error_name, short error_code, string error_text)
            {
                ErrorsRow rowErrorsRow = (ErrorsRow)this.NewRow();
                object[] columnValuesArray = new object[] { error_name, error_code, error_text };
                rowErrorsRow.ItemArray = columnValuesArray;
                this.Rows.Add(rowErrorsRow);
                return rowErrorsRow;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public virtual IEnumerator GetEnumerator()
            {
                return this.Rows.GetEnumerator();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public override DataTable Clone()
            {
                ErrorsDataTable cln = (ErrorsDataTable)base.Clone();
                cln.InitVars();
                return cln;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override DataTable CreateInstance()
            {
                return new ErrorsDataTable();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            internal void InitVars()
            {
                this.columnerror_name = base.Columns["error_name"];
                this.columnerror_code = base.Columns["error_code"];
                this.columnerror_text = base.Columns["error_text"];
            }

            [System.Diagnostics.DebuggerNonUserCode]
            private void InitClass()
            {
                this.columnerror_name = new DataColumn("error_name", typeof(string), null, MappingType.Attribute);
                base.Columns.Add(this.columnerror_name);
                this.columnerror_code = new DataColumn("error_code", typeof(short), null, MappingType.Attribute);
                base.Columns.Add(this.columnerror_code);
                this.columnerror_text = new DataColumn("error_text", typeof(string), null, MappingType.Attribute);
                base.Columns.Add(this.columnerror_text);
                this.columnerror_name.Namespace = "";
                this.columnerror_code.Namespace = "";
                this.columnerror_text.Namespace = "";
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public ErrorsRow NewErrorsRow()
            {
                return (ErrorsRow)this.NewRow();
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new ErrorsRow(builder);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override Type GetRowType()
            {
                return typeof(ErrorsRow);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowChanged(DataRowChangeEventArgs e)
            {
                base.OnRowChanged(e);
                if (this.ErrorsRowChanged != null)
                {
                    this.ErrorsRowChanged(this, new ErrorsRowChangeEvent((ErrorsRow)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowChanging(DataRowChangeEventArgs e)
            {
                base.OnRowChanging(e);
                if (this.ErrorsRowChanging != null)
                {
                    this.ErrorsRowChanging(this, new ErrorsRowChangeEvent((ErrorsRow)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowDeleted(DataRowChangeEventArgs e)
            {
                base.OnRowDeleted(e);
                if (this.ErrorsRowDeleted != null)
                {
                    this.ErrorsRowDeleted(this, new ErrorsRowChangeEvent((ErrorsRow)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            protected override void OnRowDeleting(DataRowChangeEventArgs e)
            {
                base.OnRowDeleting(e);
                if (this.ErrorsRowDeleting != null)
                {
                    this.ErrorsRowDeleting(this, new ErrorsRowChangeEvent((ErrorsRow)e.Row, e.Action));
                }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public void RemoveErrorsRow(ErrorsRow row)
            {
                this.Rows.Remove(row);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public static XmlSchemaComplexType GetTypedTableSchema(XmlSchemaSet xs)
            {
                XmlSchemaComplexType type = new XmlSchemaComplexType();
                XmlSchemaSequence sequence = new XmlSchemaSequence();
                IxdaraBaseDS ds = new IxdaraBaseDS();
                xs.Add(ds.GetSchemaSerializable());

                XmlSchemaAny any1 = new XmlSchemaAny();
                any1.Namespace = "http://www.w3.org/2001/XMLSchema";
                any1.MinOccurs = 0m;
                any1.MaxOccurs = decimal.MaxValue;
                any1.ProcessContents = XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any1);

                XmlSchemaAny any2 = new XmlSchemaAny();
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1";
                any2.MinOccurs = 1m;
                any2.ProcessContents = XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any2);

                XmlSchemaAttribute attribute1 = new XmlSchemaAttribute();
                attribute1.Name = "namespace";
                attribute1.FixedValue = ds.Namespace;
                type.Attributes.Add(attribute1);

                XmlSchemaAttribute attribute2 = new XmlSchemaAttribute();
                attribute2.Name = "tableTypeName";
                attribute2.FixedValue = "ErrorsDataTable";
                type.Attributes.Add(attribute2);

                type.Particle = sequence;
                return type;
            }
        }

        [System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class ErrorsRow : DataRow
        {
            private ErrorsDataTable tableErrors;

            [System.Diagnostics.DebuggerNonUserCode]
            internal ErrorsRow(DataRowBuilder rb)
                : base(rb)
            {
                this.tableErrors = (ErrorsDataTable)this.Table;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public string error_name
            {
                get
                {
                    try
                    {
                        return (string)this[this.tableErrors.error_nameColumn];
                    }
                    catch (InvalidCastException e)
                    {
                        throw new StrongTypingException("The value for column 'error_name' in table 'Errors' is DBNull.", e);
                    }
                }
                set { this[this.tableErrors.error_nameColumn] = value; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public short error_code
            {
                get
                {
                    try
                    {
                        return (short)this[this.tableErrors.error_codeColumn];
                    }
                    catch (InvalidCastException e)
                    {
                        throw new StrongTypingException("The value for column 'error_code' in table 'Errors' is DBNull.", e);
                    }
                }
                set { this[this.tableErrors.error_codeColumn] = value; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public string error_text
            {
                get
                {
                    try
                    {
                        return (string)this[this.tableErrors.error_textColumn];
                    }
                    catch (InvalidCastException e)
                    {
                        throw new StrongTypingException("The value for column 'error_text' in table 'Errors' is DBNull.", e);
                    }
                }
                set { this[this.tableErrors.error_textColumn] = value; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public bool Iserror_nameNull()
            {
                return this.IsNull(this.tableErrors.error_nameColumn);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public void Seterror_nameNull()
            {
                this[this.tableErrors.error_nameColumn] = Convert.DBNull;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public bool Iserror_codeNull()
            {
                return this.IsNull(this.tableErrors.error_codeColumn);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public void Seterror_codeNull()
            {
                this[this.tableErrors.error_codeColumn] = Convert.DBNull;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public bool Iserror_textNull()
            {
                return this.IsNull(this.tableErrors.error_textColumn);
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public void Seterror_textNull()
            {
                this[this.tableErrors.error_textColumn] = Convert.DBNull;
            }
        }

        [System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class ErrorsRowChangeEvent : EventArgs
        {
            private ErrorsRow eventRow;

            private DataRowAction eventAction;

            [System.Diagnostics.DebuggerNonUserCode]
            public ErrorsRowChangeEvent(ErrorsRow row, DataRowAction action)
            {
                this.eventRow = row;
                this.eventAction = action;
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public ErrorsRow Row
            {
                get { return this.eventRow; }
            }

            [System.Diagnostics.DebuggerNonUserCode]
            public DataRowAction Action
            {
                get { return this.eventAction; }
            }
        }
    }

    //Basic Activity type - Used to determine actions on Child Object BE collection
    public enum eBEActivity
    {
        eBEActivityInsert = 0,
        eBEActivityUpdate = 1,
        eBEActivityDelete = 2,
    }
}
