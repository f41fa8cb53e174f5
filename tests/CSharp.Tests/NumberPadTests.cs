using System;
using System.Reflection;
using System.Windows.Forms;
using GALNOTIA;
using Xunit;

namespace Tests
{
    [Collection("GALNOTIA")]
    public class NumberPadTests
    {
        private readonly PosDatabase db = new PosDatabase();

        private static string Enter(int mode, string id)
        {
            using (var pad = new FormNumberPad(mode))
            {
                return pad.EnterInput(id);
            }
        }

        // Presses the keys of a form that is not shown, through its own Click handlers.
        private static void Press(Form form, string handler, params string[] buttons)
        {
            foreach (string name in buttons)
            {
                form.GetType().GetMethod(handler, BindingFlags.NonPublic | BindingFlags.Instance)
                    .Invoke(form, new object[] { form.Controls.Find(name, true)[0], EventArgs.Empty });
            }
        }

        [Fact]
        public void TimeCardClockInThenClockOutWritesTheRowsWithHours()
        {
            db.Employee("7", "CASHIER");
            Assert.Contains("Clock IN", Enter(2, "7"));
            db.Scalar("UPDATE tblTIMECARD SET TIME = @v WHERE USERID = '7'", DateTime.Now.AddHours(-2).ToString("G"));
            Assert.Contains("Clock OUT", Enter(2, "7"));

            Assert.Equal(DBNull.Value, db.Scalar("SELECT HOURS FROM tblTIMECARD WHERE USERID = '7' AND ACTION = 'IN'"));
            Assert.Equal(2.00m, Math.Round(Convert.ToDecimal(db.Scalar("SELECT HOURS FROM tblTIMECARD WHERE USERID = '7' AND ACTION = 'OUT'")), 1));
            Assert.False(DBClass.IsWorkingNow("7"));
            Assert.Equal("Invalid employee ID.", Enter(2, "99"));
        }

        [Fact]
        public void ShiftOpensOnceAndASecondOpenIsRefused()
        {
            db.Employee("7", "CASHIER");
            db.Employee("8", "CASHIER");
            Assert.Equal("Clock in first.", Enter(3, "7"));
            Enter(2, "7");
            Enter(2, "8");

            Assert.StartsWith("Shift opened: ", Enter(3, "7"));
            Assert.Equal("Shift is already open.", Enter(3, "7"));
            Assert.Equal("Another shift is open on this station.", Enter(3, "8"));
            Assert.Equal(1, Convert.ToInt32(db.Scalar("SELECT COUNT(*) FROM tblSHIFT WHERE TIMECLOSE IS NULL")));
            Assert.Equal("7", db.Scalar("SELECT EMPID FROM tblSHIFT WHERE STATION_NAME = @v", Environment.MachineName));
        }

        [Fact]
        public void SignOnNeedsAClockedInEmployeeWhoHoldsTheOpenShift()
        {
            db.Employee("7", "CASHIER");
            Assert.Equal("Invalid employee ID.", Enter(1, "99"));
            Assert.Equal("Clock in first.", Enter(1, "7"));
            Enter(2, "7");
            Assert.Equal("Open shift first.", Enter(1, "7"));
            Enter(3, "7");
            Assert.StartsWith("L7 F7 signed on.", Enter(1, "7"));
        }

        [Fact]
        public void ManagerCheckLetsAWorkingManagerInAndRefusesACashierAndAnEmptyEntry()
        {
            db.Employee("1", "MANAGER");
            db.Employee("7", "CASHIER");
            foreach (var entry in new[] { Tuple.Create("1", true), Tuple.Create("7", false), Tuple.Create("", false) })
            {
                using (var pad = new FormNumberPad(4))
                {
                    pad.EnterInput(entry.Item1);
                    Assert.Equal(entry.Item2, pad.GetIsManager());
                }
            }
        }

        [Fact]
        public void ValueModesReturnWhatTheCallingFormsStore()
        {
            using (var pad = new FormNumberPad(5))
            {
                Press(pad, "btnKey_Click", "btn1", "btn2", "btnDot", "btnDot", "btn3", "btn4", "btn5");
                Press(pad, "btnEnter_Click", "btnEnter");
                Assert.Equal(12.34m, pad.GetAmount());
            }
            using (var pad = new FormNumberPad(11))
            {
                Press(pad, "btnCancel_Click", "btnCancel");
                Assert.Null(pad.GetInputValue());
                Assert.Equal(0m, pad.GetAmount());
            }
        }
    }
}
