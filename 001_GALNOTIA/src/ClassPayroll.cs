/*
 * Holds one employee's pay record as public fields: identity, marital status and allowance, hourly
 * flag, rate and hours, wage, each tax, deductions and net pay.
 */
namespace GALNOTIA
{
    class ClassPayroll
    {
        public string userId;
        public string fName;
        public string lName;
        public string marital;
        public int allowance;
        public string hourlyPaid;
        public decimal hourWage;
        public decimal hours;
        public decimal wage;
        public decimal usIncomeTax;
        public decimal socialTax;
        public decimal medTax;
        public decimal stateTax;
        public decimal deduct;
        public decimal netPay;
    }
}
