// Tests of 005: IxdaraBaseDS's Errors table and BE_CommonUtilsMgr's XML jobs (with CommonUtils).
using System;
using System.Data;
using Ixdara.Infra.BussinessEntities;
using Xunit;

namespace Tests
{
    public class CommonUtilsTests
    {
        const string Ack = "<IxdaraBaseDS><Errors error_name=\"ack\" error_code=\"0\" error_text=\"ok\" /></IxdaraBaseDS>";

        [Fact]
        public void DataSetToXmlWritesErrorsAsAttributes()
        {
            IxdaraBaseDS ds = new IxdaraBaseDS();
            ds.Errors.AddErrorsRow("ack", 3, "done");
            string xml;
            Assert.Equal(0, BE_CommonUtilsMgr.IxdaraBaseDSToXml(ds, out xml));
            Assert.Contains("<Errors error_name=\"ack\" error_code=\"3\" error_text=\"done\" />", xml);
        }

        [Fact]
        public void XmlToDSReadsAttributesIntoAnyDataSet()
        {
            DataSet ds = new DataSet("Pumps");
            ds.Tables.Add("Pump").Columns.Add("grade", typeof(string));
            Assert.Equal(0, BE_CommonUtilsMgr.XmlToDS("<Pumps><Pump grade=\"Diesel\" /></Pumps>", false, ds));
            Assert.Equal("Diesel", ds.Tables["Pump"].Rows[0]["grade"]);
        }

        [Fact]
        public void ResponseCheck()
        {
            bool valid;
            Assert.Equal(0, BE_CommonUtilsMgr.IsValidDBResponse(Ack, out valid));
            Assert.True(valid);
            Assert.Equal(0, BE_CommonUtilsMgr.IsValidDBResponse(Ack.Replace("ack", "nack"), out valid));
            Assert.False(valid);
            // malformed XML and a response without an Errors row fail
            Assert.NotEqual(0, BE_CommonUtilsMgr.IsValidDBResponse("<IxdaraBaseDS><Errors", out valid));
            Assert.NotEqual(0, BE_CommonUtilsMgr.IsValidDBResponse("<IxdaraBaseDS />", out valid));
        }

        [Fact]
        public void ApplicativeErrorGivesItsXml()
        {
            IxdaraBaseDS ds = new IxdaraBaseDS();
            ds.Errors.AddErrorsRow("timeout", 5, "no answer");
            int code = 0;
            string xml;
            Assert.False(BE_CommonUtilsMgr.IsValidDBResponse(ds, ref code, out xml));
            Assert.Contains("error_name=\"timeout\"", xml);
            code = -1;
            Assert.False(BE_CommonUtilsMgr.IsValidDBResponse(ds, ref code, out xml));
            Assert.Equal("", xml);
        }

        [Fact]
        public void CriteriaFieldsLeftOutGetPlaceholders()
        {
            IxdaraBaseDS ds = new IxdaraBaseDS();
            Assert.Equal(0, BE_CommonUtilsMgr.CriteriaXmlToDS("<IxdaraBaseDS><Errors error_name=\"x\" /></IxdaraBaseDS>", true, ds));
            Assert.Equal(DBNullValues.NULL_SHORT, ds.Errors[0].error_code);
            Assert.True(DBNullValues.IsDbNullValue(typeof(string), ds.Errors[0].error_text));
            // no criteria row: fails only when asked to
            Assert.NotEqual(0, BE_CommonUtilsMgr.CriteriaXmlToDS("<IxdaraBaseDS />", true, new IxdaraBaseDS()));
            Assert.Equal(0, BE_CommonUtilsMgr.CriteriaXmlToDS("<IxdaraBaseDS />", false, new IxdaraBaseDS()));
        }

        [Fact]
        public void XmlToFirstRow()
        {
            DataRow row;
            Assert.Equal(0, BE_CommonUtilsMgr.XmlToDSRow(Ack, new IxdaraBaseDS(), out row));
            Assert.Equal("ok", row["error_text"]);
            // an empty table gets a new row, unless that is a failure; an unknown table fails
            Assert.Equal(0, BE_CommonUtilsMgr.XmlToDSRow("<IxdaraBaseDS />", new IxdaraBaseDS(), out row));
            Assert.Equal(1, row.Table.Rows.Count);
            Assert.NotEqual(0, BE_CommonUtilsMgr.XmlToDSRow("<IxdaraBaseDS />", new IxdaraBaseDS(), "Errors", true, out row));
            Assert.NotEqual(0, BE_CommonUtilsMgr.XmlToDSRow(Ack, new IxdaraBaseDS(), "Nothing", false, out row));
        }

        [Fact]
        public void LegacyXmlWritesNullsAsEmpty()
        {
            IxdaraBaseDS ds = new IxdaraBaseDS();
            ds.Errors.Columns.Add("error_time", typeof(DateTime));
            DataRow row = ds.Errors.NewRow();
            row["error_name"] = "nack";
            ds.Errors.Rows.Add(row);
            string xml;
            Assert.Equal(0, BE_CommonUtilsMgr.Legacy_IxdaraBaseDSToXml(ds, out xml));
            Assert.Contains("<Errors error_name=\"nack\" error_code=\"\" error_text=\"\" error_time=\"\" />", xml);
        }
    }
}
