using System;
using System.Data;
using System.Xml;
using Ixdara.Infra.CommonUtils;

namespace Ixdara.Infra.BussinessEntities
{
    // Provides more methods, for general BussinessEntities purposes, for transferring XML to and from DataSets.
    public class BE_CommonUtilsMgr
    {
        // Sets all DataTable fields that hold .NET DB-NULL values (DBNull.Value)
        //  with the dedicated DB-NULL values of their column types.
        //  Returns ok, or general_exception if an error occurs.
        public static int FillDataSetWithDbNullValues(DataSet aDataSet)
        {
            try
            {
                // Any exception stops the fill part way through, so some fields may already be
                // replaced while others still hold DBNull.
                foreach (DataTable loDataTable in aDataSet.Tables)
                {
                    foreach (DataRow loDataRow in loDataTable.Rows)
                    {
                        // Columns are taken from the row's own table, so every row in a table is
                        // checked against the same columns.
                        foreach (DataColumn loDataColumn in loDataRow.Table.Columns)
                        {
                            // Only true DBNull is replaced. Fields already holding a placeholder
                            // or any other value are left as they are, so running this twice has
                            // no further effect.
                            if (loDataRow[loDataColumn] == System.DBNull.Value)
                            {
                                Object loDBNullValue = DBNullValues.GetDbNullValue(loDataColumn.DataType);
                                loDataRow[loDataColumn] = loDBNullValue;
                            }
                        }
                    }
                }

                return ReturnValues.ok;
            }
            catch (Exception loException)
            {
                Log.LogExceptionV(ReturnValues.iTRACE, loException, "FillDataSetWithDbNullValues fails");
                return ReturnValues.general_exception;
            }
        } // FillDataSetWithDbNullValues

        // Transfers asXmlIn into aCriteriaDS, optionally setting the XML format of the DataSet first
        //  (if abAttrXMLFormat is true), and optionally filling the fields left as DBNull.Value
        //  with their dedicated DB-NULL values (if abFillDSNulls is true).
        public static int XmlToDS(String asXmlIn, bool abFillDSNulls, bool abAttrXMLFormat, DataSet aCriteriaDS)
        {
            if (abAttrXMLFormat)
            {
                // Sets the XML format before loading, so the document is read with that format. If
                // it fails, nothing is loaded.
                int liRetCode = CommonUtilsMgr.SetDatasetXMLFormat(aCriteriaDS);

                if (ReturnValues.Failed(liRetCode))
                    return ReturnValues.general_exception;
            }

            try
            {
                // The XmlDataDocument keeps aCriteriaDS in step with the document, so loading it
                // fills the DataSet's tables.
                XmlDataDocument loXmlDataDocument = new XmlDataDocument(aCriteriaDS);

                // With no resolver, external DTDs and entities in asXmlIn are not fetched while
                // parsing.
                loXmlDataDocument.XmlResolver = null;
                // A parse failure can leave aCriteriaDS partly filled, because rows already read
                // stay in it.
                loXmlDataDocument.LoadXml(asXmlIn);
            }
            catch (Exception loException)
            {
                Log.LogException(ReturnValues.iTRACE, loException, "CriteriaXmlToDS failed");
                return ReturnValues.general_exception;
            }

            if (abFillDSNulls)
            {
                // The return code is ignored, so if the fill fails, XmlToDS still returns ok with
                // some DBNull fields left.
                FillDataSetWithDbNullValues(aCriteriaDS);
            }

            return ReturnValues.ok;
        } // XmlToDS

        // Same as the function above, but with abAttrXMLFormat always IN IT'S TRUE SETTING.
        public static int XmlToDS(String asXmlIn, bool abFillDSNulls, DataSet aCriteriaDS)
        {
            return XmlToDS(asXmlIn, abFillDSNulls, true, aCriteriaDS);
        } // XmlToDS

        // Same as the next functions, but assumes asTableName is "" (as in not specified).
        public static int CriteriaXmlToDS(String asXmlIn, bool abFailOnMissing, DataSet aCriteriaDS)
        {
            return CriteriaXmlToDS(asXmlIn, abFailOnMissing, aCriteriaDS, "");
        } // CriteriaXmlToDS

        // Same as the next functions, but with abAttrXMLFormat set to true.
        public static int CriteriaXmlToDS(String asXmlIn, bool abFailOnMissing, DataSet aCriteriaDS, String asTableName)
        {
            return CriteriaXmlToDS(asXmlIn, abFailOnMissing, true, aCriteriaDS, asTableName);
        } // CriteriaXmlToDS

        // Transfers the criteria Xml into the DataSet, filling all fields that are not specificly mentioned
        //  in asXmlIn with their dedicated DB-NULL values.
        // If the table holds no rows, it's assumed there are no criteria, and hence if abFailOnMissing is TRUE,
        //  the function will fail, otherwise it'll not fail.
        public static int CriteriaXmlToDS(String asXmlIn, bool abFailOnMissing, bool abAttrXMLFormat, DataSet aCriteriaDS, String asTableName)
        {
            // Always fills DBNull fields with placeholders, so criteria fields absent from the XML
            // hold placeholders rather than DBNull.
            int liRetCode = XmlToDS(asXmlIn, true, abAttrXMLFormat, aCriteriaDS);

            if (ReturnValues.Failed(liRetCode))
                return liRetCode;

            DataTable loCriteriaTable;

            liRetCode = GetDataTable(aCriteriaDS, asTableName, out loCriteriaTable);

            if (ReturnValues.Failed(liRetCode))
                return liRetCode;

            // An empty table is treated as having no criteria. Only abFailOnMissing decides
            // whether this counts as a failure.
            if (loCriteriaTable.Rows.Count == 0)
            {
                if (abFailOnMissing)
                {
                    Log.LogMessage(ReturnValues.iTRACE, "CriteriaXmlToDS no criteria");
                    return ReturnValues.general_exception;
                }
                else
                {
                    Log.LogMessage(ReturnValues.eDEBUG, "CriteriaXmlToDS no criteria");
                    return ReturnValues.ok;
                }
            }

            return ReturnValues.ok;
        } // CriteriaXmlToDS

        // Same as the function below, but assumes no Table Name (as in not specified),
        //  and not failing if the table has no rows.
        public static int XmlToDSRow(String asXmlIn, DataSet aDataSet, out DataRow aRow)
        {
           return XmlToDSRow(asXmlIn, aDataSet, "", false, out aRow);
        } // XmlToDSRow

        // Returns the first DataTable of aDataSet if asTableName = "", or the table named anTableName.
        public static int GetDataTable(DataSet aDataSet, String asTableName, out DataTable aDataTable)
        {
            aDataTable = null;

            // An empty asTableName means the first table. asTableName must not be null, or Length
            // throws outside any try.
            if (asTableName.Length == 0)
            {
                if (aDataSet.Tables.Count == 0)
                {
                    Log.LogMessage(ReturnValues.iTRACE, "GetDataTable no tables found");
                    return ReturnValues.general_exception;
                }

                aDataTable = aDataSet.Tables[0];
            }
            else
            {
                try
                {
                    aDataTable = aDataSet.Tables[asTableName];
                }
                catch (Exception loException)
                {
                    Log.LogExceptionV(ReturnValues.iTRACE, loException, "GetDataTable table {0} not found", asTableName);

                    return ReturnValues.general_exception;
                }

                // DataTableCollection's string indexer returns null for an unknown name, so this
                // check is what usually catches a missing table.
                if (aDataTable == null)
                {
                    Log.LogMessageV(ReturnValues.iTRACE, "GetDataTable table {0} not found", asTableName);

                    return ReturnValues.general_exception;
                }
            }

            return ReturnValues.ok;
        } // GetDataTable

        // Transfers the XML into the DataSet and returns the first row of the table
        //  (there might be more than one DataRow in the table, which'll be ignored).
        // If the table has no rows, a new row is added, unless abFailOnMissing is TRUE, in which case it fails.
        // The returned Row can be used to add/set further row values.
        public static int XmlToDSRow(String asXmlIn, DataSet aDataSet, String asTableName, bool abFailOnMissing, out DataRow aRow)
        {
            aRow = null;

            // Placeholders are not filled here, so fields missing from the XML stay DBNull in the
            // returned row.
            int liRetCode = XmlToDS(asXmlIn, false, aDataSet);

            if (ReturnValues.Failed(liRetCode))
                return ReturnValues.general_exception;

            DataTable loDataTable;

            liRetCode = GetDataTable(aDataSet, asTableName, out loDataTable);

            if (ReturnValues.Failed(liRetCode))
                return ReturnValues.general_exception;

            if (loDataTable.Rows.Count == 0)
            {
                if (abFailOnMissing)
                {
                    Log.LogMessageV(ReturnValues.iTRACE, "XmlToDSRow missing first row. asXmlIn={0}, asTableName={1}", asXmlIn, asTableName);
                    return ReturnValues.general_exception;
                }

                // The added row starts with column defaults, usually DBNull, and is added before
                // returning so that later value settings land in the table.
                aRow = loDataTable.NewRow();
                loDataTable.Rows.Add(aRow);
            }
            else
            {
                aRow = loDataTable.Rows[0];
            }

            return ReturnValues.ok;
        } // XmlToDSRow

        // Determines if a valid response comes from outside (DB, external entities, etc) which is
        //  an XML like <aIxdaraBaseDS><Errors><error_name> where error_name is ack when valid.
        // Returns the status through abValidDBResponse.
        public static int IsValidDBResponse(String asXml, out bool abValidDBResponse)
        {
            abValidDBResponse = false;

            IxdaraBaseDS loIxdaraBaseDS = new IxdaraBaseDS();
            // abFailOnMissing is true, so an empty Errors table fails here. Without it, Errors[0]
            // below would throw.
            int liRetCode = CriteriaXmlToDS(asXml, true, loIxdaraBaseDS);

            if (ReturnValues.Failed(liRetCode))
                return liRetCode;

            // Reads only the first Errors row. Any later rows never affect the result.
            if (loIxdaraBaseDS.Errors[0].error_name == "ack")
            {
                abValidDBResponse = true;
            }

            return ReturnValues.ok;
        } // IsValidDBResponse

        // Determines if the DataSet holds a valid response from the DB, which is
        //  an XML like <aIxdaraBaseDS><Errors><error_name> where error_name is ack when valid.
        public static bool IsValidDBResponse(IxdaraBaseDS aIxdaraBaseDS, int aiErrorCode)
        {
            // A failed call code wins over the DataSet's contents, and Errors is not read in that
            // case.
            if (ReturnValues.Failed(aiErrorCode))
            {
                return false;
            }

            // Errors must hold at least one row, or this indexer throws.
            if (aIxdaraBaseDS.Errors[0].error_name == "ack")
            {
                return true;
            }

            return false;
        } // IsValidDBResponse

        // Determines if the DataSet holds a valid response from the DB, which is
        //  an XML like <aIxdaraBaseDS><Errors><error_name> where error_name is ack when valid.
        // If not valid, returns the XML along with the error code (which might be different
        //  than the one sent in if a system error occurs!).
        public static bool IsValidDBResponse(IxdaraBaseDS aIxdaraBaseDS, ref int aiErrorCode, out String asXmlOut)
        {
            asXmlOut = "";

            if (ReturnValues.Failed(aiErrorCode))
            {
                Log.LogMessage(ReturnValues.iTRACE, "DB internal error");

                return false;
            }

            if (aIxdaraBaseDS.Errors[0].error_name == "ack")
            {
                return true;
            }

            Log.LogMessageV(ReturnValues.iTRACE, "DB applicative error: {0}", aIxdaraBaseDS.Errors[0].error_name);

            // The incoming error code is overwritten. On success, aiErrorCode becomes
            // SetDatasetXMLFormat's return value, not the code passed in.
            aiErrorCode = CommonUtilsMgr.SetDatasetXMLFormat(aIxdaraBaseDS);

            if (ReturnValues.Failed(aiErrorCode))
                return false;

            // The error XML is given only for an applicative error. It stays empty on an internal
            // error or an ack.
            asXmlOut = aIxdaraBaseDS.GetXml();

            return false;
        } // IsValidDBResponse

        // Transfers aIxdaraBaseDS to asXmlOut,
        //  and may modify the XML Format of aIxdaraBaseDS in the process!
        public static int IxdaraBaseDSToXml(IxdaraBaseDS aIxdaraBaseDS, out String asXmlOut)
        {
            asXmlOut = "";

            int liRetCode = CommonUtilsMgr.SetDatasetXMLFormat(aIxdaraBaseDS);

            if (ReturnValues.Failed(liRetCode))
                return ReturnValues.general_exception;

            // Nest all child tables (relations).

            foreach (DataTable loDataTable in aIxdaraBaseDS.Tables)
            {
                foreach (DataRelation loDataRelation in loDataTable.ChildRelations)
                {
                    // Nesting writes child rows inside their parent elements. It changes the
                    // DataSet's relations for good, not just for this call.
                    loDataRelation.Nested = true;
                }
            }

            asXmlOut = aIxdaraBaseDS.GetXml();

            // The XML is produced whatever the status. A non-ack is only logged, and the method
            // still returns ok.
            if (aIxdaraBaseDS.Errors[0].error_name != "ack")
            {
                Log.LogMessageV(ReturnValues.iTRACE, "DB applicative error: {0}", aIxdaraBaseDS.Errors[0].error_name);
            }

            return ReturnValues.ok;
        } // IxdaraBaseDSToXml

        // Transfers aIxdaraBaseDS to asXmlOut, replacing 255/MAX etc with "",
        //  and may modify the XML Format of aIxdaraBaseDS in the process!
        public static int Legacy_IxdaraBaseDSToXml(IxdaraBaseDS aIxdaraBaseDS, out String asXmlOut)
        {
            // Stays null if an early step fails, unlike the non-legacy form, which starts as an
            // empty string.
            asXmlOut = null;

            // Runs before serialising so every DBNull field is written as a placeholder attribute
            // that the replace loop below can then turn into an empty value.
            int liRetCode = FillDataSetWithDbNullValues(aIxdaraBaseDS);

            if (ReturnValues.Failed(liRetCode))
                return ReturnValues.general_exception;

            // After this call, every field holds a placeholder value or real data, with none left
            // as DBNull.
            liRetCode = IxdaraBaseDSToXml(aIxdaraBaseDS, out asXmlOut);

            if (ReturnValues.Failed(liRetCode))
                return ReturnValues.general_exception;

            foreach (DataTable loDataTable in aIxdaraBaseDS.Tables)
            {
                foreach (DataColumn loDataColumn in loDataTable.Columns)
                {
                    // Must match GetDbNullAttributeString's formatting exactly, including
                    // culture-dependent ToString, or the placeholder text is not found and stays
                    // in the output.
                    String lsFromValue = DBNullValues.GetDbNullAttributeString(loDataColumn.DataType, loDataColumn.ColumnName);
                    String lsToValue = DBNullValues.Legacy_GetDbNullAttributeString(loDataColumn.ColumnName);

                    asXmlOut = asXmlOut.Replace(lsFromValue, lsToValue);
                }
            }

            return ReturnValues.ok;
        }

    } // BE_CommonUtilsMgr

    // Holds the values of dedicated DB-NULL values for each field type, used to pass
    //  NULL values in XML, since DBNull.Value would instead be written as missing or empty values.
    public class DBNullValues
    {
        // Dedicated DB-NULLs

        public const sbyte NULL_SBYTE = sbyte.MaxValue;
        public const byte NULL_BYTE = byte.MaxValue;
        public const short NULL_SHORT = short.MaxValue;
        public const ushort NULL_USHORT = ushort.MaxValue;
        public const int NULL_INT = int.MaxValue;
        public const uint NULL_UINT = uint.MaxValue;
        public const long NULL_LONG = long.MaxValue;
        public const ulong NULL_ULONG = ulong.MaxValue;
        /// <summary>
        /// Float and double placeholders are large finite values rather than MaxValue, so their
        /// ToString form is predictable for the text replacement in the legacy output.
        /// </summary>
        public const float NULL_FLOAT = 1e+31f;
        public const double NULL_DOUBLE = 1e+301;
        public const string NULL_STRING = "";

	    /// <summary>
	    /// Maps a column's type, by its short Name only, to the placeholder stored in place of
	    /// DBNull. The same type names must stay in step across GetDbNullValue, IsDbNullValue and
	    /// GetDbNullAttributeString.
	    /// </summary>
	    public static object GetDbNullValue (Type aType)
	    {
	        switch (aType.Name)
            {
                case "Byte":
                    return NULL_BYTE;
                case "SByte":
                    return NULL_SBYTE;
                case "Int16":
                    return NULL_SHORT;
                case "UInt16":
                    return NULL_USHORT;
                case "Int32":
                    return NULL_INT;
                case "UInt32":
                    return NULL_UINT;
                case "Int64":
                    return NULL_LONG;
                case "UInt64":
                    return NULL_ULONG;
                case "Single":
                    return NULL_FLOAT;
                case "Double":
                    return NULL_DOUBLE;
                case "String":
                    return NULL_STRING;
                case "DateTime":
                    return DateTime.MinValue;
                // Unknown column types, such as Decimal or Boolean, get an Int32 placeholder.
                // Assigning it to such a column goes through DataRow conversion and may throw,
                // which FillDataSetWithDbNullValues turns into general_exception.
                default:
                    return NULL_INT;
            }
        } // GetDbNullValue

        /// <summary>
        /// Throws InvalidCastException if aValue is not boxed as exactly aType, for example a boxed
        /// int checked as Int64, or DBNull.Value. Types without a case always return false.
        /// </summary>
        public static bool IsDbNullValue(Type aType, object aValue)
        {
            switch (aType.Name)
            {
                case "Byte":
                    if ((byte)aValue == NULL_BYTE)
                        return true;
                    break;
                case "SByte":
                    if ((sbyte)aValue == NULL_SBYTE)
                        return true;
                    break;
                case "Int16":
                    if ((Int16)aValue == NULL_SHORT)
                        return true;
                    break;
                case "UInt16":
                    if ((UInt16)aValue == NULL_USHORT)
                        return true;
                    break;
                case "Int32":
                    if ((Int32)aValue == NULL_INT)
                        return true;
                    break;
                case "UInt32":
                    if ((UInt32)aValue == NULL_UINT)
                        return true;
                    break;
                case "Int64":
                    if ((Int64)aValue == NULL_LONG)
                        return true;
                    break;
                case "UInt64":
                    if ((UInt64)aValue == NULL_ULONG)
                        return true;
                    break;
                case "Single":
                    // For values this large, float.Epsilon is far below one unit of precision, so
                    // this is in effect an exact equality test against NULL_FLOAT.
                    if (Math.Abs((float)aValue - NULL_FLOAT) < float.Epsilon)
                        return true;
                    break;
                case "Double":
                    // Same as the float case: in effect an exact match against NULL_DOUBLE.
                    if (Math.Abs((double)aValue - NULL_DOUBLE) < double.Epsilon)
                        return true;
                    break;
                case "String":
                    if ((String)aValue == NULL_STRING)
                        return true;
                    break;
                case "DateTime":
                    if ((DateTime)aValue == DateTime.MinValue)
                        return true;
                    break;
            }

            return false;
        } // IsDbNullValue

	    internal static string GetDbNullAttributeString (Type aType, String asColumnName)
	    {
            String lsAttrValue;

            switch (aType.Name)
            {
                case "Byte":
		            {
                    lsAttrValue = NULL_BYTE.ToString();
 		            }
                    break;
                case "SByte":
		            {
                    lsAttrValue = NULL_SBYTE.ToString();
 		            }
                    break;
                case "Int16":
		            {
                    lsAttrValue = NULL_SHORT.ToString();
 		            }
                    break;
                case "UInt16":
		            {
                    lsAttrValue = NULL_USHORT.ToString();
 		            }
                    break;
                case "Int32":
		            {
                    lsAttrValue = NULL_INT.ToString();
 		            }
                    break;
                case "UInt32":
		            {
                    lsAttrValue = NULL_UINT.ToString();
 		            }
                    break;
                case "Int64":
		            {
                    lsAttrValue = NULL_LONG.ToString();
 		            }
                    break;
                case "UInt64":
		            {
                    lsAttrValue = NULL_ULONG.ToString();
 		            }
                    break;
                case "Single":
		            {
                    lsAttrValue = NULL_FLOAT.ToString();
 		            }
                    break;
                case "Double":
		            {
                    lsAttrValue = NULL_DOUBLE.ToString();
 		            }
                    break;
                case "String":
 		            {
                        lsAttrValue = NULL_STRING;
 		            }
                    break;
                case "DateTime":
 		            {
                        DateTime ldt_NULL_DATETIME = DateTime.MinValue;
                        // The DateTime placeholder is MinValue written as the XML writer writes a
                        // local time. The zone offset depends on the machine's local time zone, so
                        // the text differs between machines.
                        lsAttrValue = XmlConvert.ToString(ldt_NULL_DATETIME, XmlDateTimeSerializationMode.Local);
 		            }
                    break;
                default:
 		            {
                        lsAttrValue = NULL_INT.ToString();
 		            }
                    break;
            }

            // Builds the attribute text exactly as it appears in the XML, for example
            // Count="2147483647" for an Int32 column named Count.
            return String.Format("{0}=\"{1}\"", asColumnName, lsAttrValue);
        }

	    internal static string Legacy_GetDbNullAttributeString (String asColumnName)
	    {
            String lsAttrValue;

            lsAttrValue = "";

            return String.Format("{0}=\"{1}\"", asColumnName, lsAttrValue);
        }
    } // DBNullValues
}
