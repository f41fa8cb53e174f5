/*
 * Plain record of public fields with no methods, constructor logic or validation, so every field
 * holds its type's default until something assigns it.
 */
using System;

namespace GALNOTIA
{
    class ClassTXHolder
    {
        public int txNum;
        public String gtxTime;
        public int gid;
        public byte dpmtNum;
        public byte ebt;
        public String itemName;
        public Int16 count;
        public Decimal price;
        public Decimal tax;
        public string empId;
        public string state;
        public string reason;
        public string barcode;
    }
}
