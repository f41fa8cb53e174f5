// 005Example: calls the main jobs of 005 (IxdaraBaseDS with its Errors table, BE_CommonUtilsMgr's XML
// round trips). Usage: 005Example [response-xml]  (default: an ack response built here).
using System;
using System.Data;
using Ixdara.Infra.BussinessEntities;

namespace Example005
{
    class Program
    {
        static int Main(string[] args)
        {
            // IxdaraBaseDS with its Errors table, written to XML in the attribute form
            IxdaraBaseDS ds = new IxdaraBaseDS();
            ds.Errors.AddErrorsRow("ack", 0, "done");
            string xml;
            int rc = BE_CommonUtilsMgr.IxdaraBaseDSToXml(ds, out xml);
            Console.WriteLine("IxdaraBaseDSToXml rc={0}: {1}", rc, xml);

            // The response check, on the XML given (or the one just made)
            string response = args.Length > 0 ? args[0] : xml;
            bool valid;
            rc = BE_CommonUtilsMgr.IsValidDBResponse(response, out valid);
            Console.WriteLine("IsValidDBResponse rc={0} valid={1}", rc, valid);

            // XML to DataSet and its first row
            IxdaraBaseDS back = new IxdaraBaseDS();
            DataRow row;
            rc = BE_CommonUtilsMgr.XmlToDSRow(response, back, "Errors", true, out row);
            if (rc == 0)
                Console.WriteLine("XmlToDSRow rc={0}: error_name={1} error_code={2} error_text={3}", rc, row["error_name"], row["error_code"], row["error_text"]);
            else
                Console.WriteLine("XmlToDSRow rc={0}", rc);

            // Criteria XML: fields it leaves out get their DB-NULL placeholders
            IxdaraBaseDS criteria = new IxdaraBaseDS();
            rc = BE_CommonUtilsMgr.CriteriaXmlToDS("<IxdaraBaseDS><Errors error_name=\"find\" /></IxdaraBaseDS>", true, criteria);
            Console.WriteLine("CriteriaXmlToDS rc={0}: error_code={1} (placeholder {2}) error_text=\"{3}\"",
                rc, criteria.Errors[0].error_code, DBNullValues.NULL_SHORT, criteria.Errors[0].error_text);

            // Legacy XML: DBNull fields written as empty attributes
            IxdaraBaseDS legacy = new IxdaraBaseDS();
            DataRow nack = legacy.Errors.NewRow();
            nack["error_name"] = "nack";
            legacy.Errors.Rows.Add(nack);
            rc = BE_CommonUtilsMgr.Legacy_IxdaraBaseDSToXml(legacy, out xml);
            Console.WriteLine("Legacy_IxdaraBaseDSToXml rc={0}: {1}", rc, xml);
            return 0;
        }
    }
}
