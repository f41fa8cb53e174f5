// Ixdara.Infra.CommonUtils: the common utilities that BussinessEntities.cs uses (return codes, the
// DataSet XML format and the log), written for this library from its callers; defined in no other folder.
using System;
using System.Data;
using System.Diagnostics;

namespace Ixdara.Infra.CommonUtils
{
    // Return codes of the managers' methods, and the log levels they pass to Log.
    public static class ReturnValues
    {
        public const int ok = 0;
        public const int general_exception = -1;

        // Log levels
        public const int iTRACE = 1;
        public const int eDEBUG = 2;

        public static bool Failed(int aiRetCode)
        {
            return aiRetCode != ok;
        }
    } // ReturnValues

    public static class CommonUtilsMgr
    {
        // Sets every column of every table of aDataSet to be read and written as an XML attribute,
        //  the form that the XML methods of BE_CommonUtilsMgr exchange (<Table col="value" />).
        //  Hidden columns stay hidden. Returns ok, or general_exception if an error occurs.
        public static int SetDatasetXMLFormat(DataSet aDataSet)
        {
            try
            {
                foreach (DataTable loDataTable in aDataSet.Tables)
                {
                    foreach (DataColumn loDataColumn in loDataTable.Columns)
                    {
                        if (loDataColumn.ColumnMapping != MappingType.Hidden)
                            loDataColumn.ColumnMapping = MappingType.Attribute;
                    }
                }

                return ReturnValues.ok;
            }
            catch (Exception loException)
            {
                Log.LogException(ReturnValues.iTRACE, loException, "SetDatasetXMLFormat fails");
                return ReturnValues.general_exception;
            }
        } // SetDatasetXMLFormat
    } // CommonUtilsMgr

    // Writes the managers' messages through System.Diagnostics.Trace (its listeners, as the program's
    //  config sets them), prefixed by their level.
    public static class Log
    {
        public static void LogMessage(int aiLevel, string asMessage)
        {
            Trace.WriteLine(String.Format("[{0}] {1}", aiLevel, asMessage));
        }

        public static void LogMessageV(int aiLevel, string asFormat, params object[] aArgs)
        {
            LogMessage(aiLevel, String.Format(asFormat, aArgs));
        }

        public static void LogException(int aiLevel, Exception aException, string asMessage)
        {
            LogMessage(aiLevel, asMessage + ": " + aException);
        }

        public static void LogExceptionV(int aiLevel, Exception aException, string asFormat, params object[] aArgs)
        {
            LogException(aiLevel, aException, String.Format(asFormat, aArgs));
        }
    } // Log
}
