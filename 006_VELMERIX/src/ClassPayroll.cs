/*
 * Plain data holder for one payroll record: name, marital status, allowance, pay basis, hours,
 * wage, each tax amount, deductions and net pay, all public fields with no logic.
 */
using System.Windows.Forms;

namespace VELMERIX
{
    class ClassPayroll
    {
       public  string userId;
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
