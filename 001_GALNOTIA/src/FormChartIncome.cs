/*
 * Displays a borderless window that draws one of seven income charts for a chosen year and lets
 * the user print or close it. On load the year list is filled with the current year and the 29
 * years before it, the first chart type and year are selected, and a chart is drawn. Each draw
 * first runs setYearAmount to refresh the yearly totals held in the amountYear fields, then
 * dispatches on the chart type text to one builder method. Each builder empties chart1 and
 * rebuilds it from amounts fetched through DBClass. The percentage, expense and tax pies depend on
 * those yearly totals, so setYearAmount must run before them.
 */
using System;
using System.Windows.Forms;
using System.Data;

namespace GALNOTIA
{
	/// <summary>
	/// Every builder reads comboBoxYear.Text when it runs, so changing the selection alone does not
	/// redraw; the Create button or the load handler must call CreateChart.
	/// </summary>
	public class FormChartIncome : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Panel panelMain;
		private System.Windows.Forms.Label labelType;
		private System.Windows.Forms.ComboBox comboBoxType;
		private System.Windows.Forms.Label labelYear;
		private System.Windows.Forms.ComboBox comboBoxYear;
        private System.Windows.Forms.Button btnPrint;
        private System.Windows.Forms.Button btnClose;
        private System.Windows.Forms.DataVisualization.Charting.Chart chart1;
		private System.Windows.Forms.Button btnCreate;
        #region INCOME_CHART_DEFINITION
        /// <summary>
        /// Holds the category rows of the most recent expense or tax pie; each of those two
        /// builders overwrites it.
        /// </summary>
        private DataRow[] foundRows = null;

		/// <summary>
		/// Total sales for the selected year; setYearAmount sets it, and the percentage pie divides
		/// by it.
		/// </summary>
		private decimal amountYearSales = 0;
		/// <summary>
		/// Yearly cost-of-goods-sold total, set by setYearAmount and shown as one slice of the
		/// percentage pie.
		/// </summary>
		private decimal amountYearCGS = 0;
		/// <summary>
		/// Yearly total of the EXPENSES type, set by setYearAmount; the expense pie divides each
		/// category by it.
		/// </summary>
		private decimal amountYearExpenses = 0;
		/// <summary>
		/// Yearly total of the TAXES type, set by setYearAmount; the tax pie divides each category
		/// by it.
		/// </summary>
		private decimal amountYearTaxes = 0;
		/// <summary>
		/// Sales minus cost of goods sold, expenses and taxes for the selected year, computed in
		/// setYearAmount.
		/// </summary>
		private decimal amountYearIncome = 0;

		/// <summary>
		/// Calendar year at load time; it anchors both the year list and the fixed 30-year span of
		/// the trend chart.
		/// </summary>
		private int thisYear;
		#endregion
		/// <summary>
		/// Container for designer components; Dispose releases it when it is not null.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

		public FormChartIncome()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

		private void FormChartIncome_Load(object sender, System.EventArgs e)
		{
			// Captured once, so a form left open across a year boundary keeps the old range until
			// it is reopened.
			thisYear =  System.DateTime.Now.Year;
			
			// The list must be filled before SelectedIndex is set, because setting index 0 on an
			// empty combo box throws ArgumentOutOfRangeException.
			PopulateComboBoxYear();
			// Index 0 of the type list is "Income Statement Analisys", and index 0 of the year
			// list is thisYear. CreateChart reads both Text values, so they are set before it
			// runs.
			comboBoxType.SelectedIndex = 0;
			comboBoxYear.SelectedIndex = 0;
			CreateChart();
		}

		/// <summary>
		/// Adds years newest first, so index 0 is thisYear and index 29 is thisYear - 29.
		/// </summary>
		private void PopulateComboBoxYear()
		{
			// Thirty entries match the span that creatChart30YearsIncomeTrend plots.
			for(int i = 0; i < 30; i++)
			{
				this.comboBoxYear.Items.Add(thisYear - i);
			}		
		}

		/// <summary>
		/// Builds five side-by-side column series (sales, CGS, expenses, tax and net income) with
		/// one point per month of the selected year.
		/// </summary>
		private void createChartIncomeAnalisys()
		{
			// 1st chart type: columns created for each month			

			chart1.ChartAreas.Clear();
			// Clearing every collection first keeps the previous chart type's areas, legends,
			// series and titles from piling up on the new one.
			chart1.Legends.Clear();
			chart1.Series.Clear();
			chart1.Titles.Clear();
			
			System.Windows.Forms.DataVisualization.Charting.ChartArea chartArea1 = new System.Windows.Forms.DataVisualization.Charting.ChartArea();
			System.Windows.Forms.DataVisualization.Charting.Legend legend1 = new System.Windows.Forms.DataVisualization.Charting.Legend();
			
			chartArea1.AxisX.LabelStyle.Interval = 1;
			chartArea1.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto;
			chartArea1.AxisX.LabelStyle.IsEndLabelVisible = false;
			chartArea1.AxisX.MajorGrid.Interval = 1;
			chartArea1.Name = "ChartArea1";
			chartArea1.AxisX.Title = "Month";
			chartArea1.AxisY.Title = "Dollar Amount";
			
			chart1.ChartAreas.Add(chartArea1);
			
			legend1.Name = "Sales";
			chart1.Legends.Add(legend1);
			chart1.TabIndex = 0;


			// The year combo box accepts typed text, and Convert.ToInt32 throws FormatException
			// when that text is not a whole number.
			int year = Convert.ToInt32(comboBoxYear.Text);
			
			// Add a title to chart
			System.Windows.Forms.DataVisualization.Charting.Title title = new System.Windows.Forms.DataVisualization.Charting.Title();
			// The company name comes from configuration through DBClass.getConfig and precedes the
			// selected year in the heading.
			title.Text = DBClass.getConfig("COMPANY_NAME") + " " + year + " Income Statement Analisys";
			chart1.Titles.Add(title);
			
			//Prepare data series for sales, CGS, expenses, taxes and income
			System.Windows.Forms.DataVisualization.Charting.Series Sales = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series CGS = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series Expenses = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series Tax = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series Income = new System.Windows.Forms.DataVisualization.Charting.Series();

			//Add series to the chart
			Sales.Name = "Sales";
			CGS.Name = "CGS";
			Expenses.Name = "Expenses";
			Tax.Name = "Tax";
			Income.Name = "Income";

			Sales.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column;
			CGS.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column;
			Expenses.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column;
			Tax.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column;
			Income.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column;
			
			Sales.CustomProperties = "DrawingStyle=Cylinder";
			CGS.CustomProperties = "DrawingStyle=Cylinder";
			Expenses.CustomProperties = "DrawingStyle=Cylinder";
			Tax.CustomProperties = "DrawingStyle=Cylinder";
			Income.CustomProperties = "DrawingStyle=Cylinder";

			// Twelve slots, one per month, indexed 0 to 11.
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] sales = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] cgs = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] expenses = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] tax = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] income = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];

			decimal incomeSales = 0;	
			decimal incomeCGS = 0;
			decimal incomeExpenses = 0;
			decimal incomeTax = 0;
			decimal incomeI = 0;

			// i runs from 0 to 11, and i + 1 is passed as the month number 1 to 12, so points are
			// added January first.
			for (int i = 0; i< 12; i++)
			{
				// add month data to each series
				incomeSales = DBClass.GetMonthlySales(year, i + 1);
				// Every point gets X value 0; the order in which points are added decides the
				// column they land in. The decimal amount is converted to double because chart
				// values are doubles.
				sales[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeSales));
				Sales.Points.Add(sales[i]);

				incomeCGS = DBClass.GetMonthlyTypeExpense(year, i + 1, "COST OF GOODS SOLD");
				cgs[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeCGS));
				CGS.Points.Add(cgs[i]);

				incomeExpenses = DBClass.GetMonthlyTypeExpense(year, i + 1, "EXPENSES");
				expenses[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeExpenses));
				Expenses.Points.Add(expenses[i]);

				incomeTax = DBClass.GetMonthlyTypeExpense(year, i + 1, "TAXES");
				tax[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeTax));
				Tax.Points.Add(tax[i]);

				// Net income is derived rather than queried. For example, sales 1000, CGS 400,
				// expenses 300 and tax 100 give 200, and a month costing more than it sold gives a
				// negative column.
				incomeI = incomeSales - incomeCGS - incomeExpenses - incomeTax;
				income[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeI));
				Income.Points.Add(income[i]);
			}
			
			//Add series to chart
			chart1.Series.Add(Sales);

			chart1.Series.Add(CGS);
			chart1.Series.Add(Expenses);
			chart1.Series.Add(Tax);
			chart1.Series.Add(Income);
		}
		
		/// <summary>
		/// Same monthly data as createChartIncomeAnalisys, but drawn as one stacked column per
		/// month and without a separate sales series.
		/// </summary>
		private void createChartIncomeAnalisysSTA()
		{
			// 2nd chart type: stacked columns created for each month			

			chart1.ChartAreas.Clear();
			// Clearing every collection first keeps the previous chart type's areas, legends,
			// series and titles from piling up on the new one.
			chart1.Legends.Clear();
			chart1.Series.Clear();
			chart1.Titles.Clear();
			
			System.Windows.Forms.DataVisualization.Charting.ChartArea chartArea1 = new System.Windows.Forms.DataVisualization.Charting.ChartArea();
			System.Windows.Forms.DataVisualization.Charting.Legend legend1 = new System.Windows.Forms.DataVisualization.Charting.Legend();
			
			chartArea1.AxisX.LabelStyle.Interval = 1;
			chartArea1.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto;
			chartArea1.AxisX.LabelStyle.IsEndLabelVisible = false;
			chartArea1.AxisX.MajorGrid.Interval = 1;
			chartArea1.Name = "ChartArea1";
			chartArea1.AxisX.Title = "Month";
			chartArea1.AxisY.Title = "Dollar Amount";
			
			chart1.ChartAreas.Add(chartArea1);
			
			legend1.Name = "Sales";
			chart1.Legends.Add(legend1);
			chart1.TabIndex = 0;


			// The year combo box accepts typed text, and Convert.ToInt32 throws FormatException
			// when that text is not a whole number.
			int year = Convert.ToInt32(comboBoxYear.Text);
			
			// Add a title to chart
			System.Windows.Forms.DataVisualization.Charting.Title title = new System.Windows.Forms.DataVisualization.Charting.Title();
			title.Text = DBClass.getConfig("COMPANY_NAME") + " " + year + " Income Statement Analisys (Stacked Chart)";
			chart1.Titles.Add(title);
			
			//Prepare data series for CGS, expenses, taxes and income
			System.Windows.Forms.DataVisualization.Charting.Series CGS = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series Expenses = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series Tax = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series Income = new System.Windows.Forms.DataVisualization.Charting.Series();

			//Add series to the chart
			CGS.Name = "CGS";
			Expenses.Name = "Expenses";
			Tax.Name = "Tax";
			Income.Name = "Income";

			CGS.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn;
			Expenses.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn;
			Tax.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn;
			Income.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.StackedColumn;
			
			CGS.CustomProperties = "DrawingStyle=Cylinder";
			Expenses.CustomProperties = "DrawingStyle=Cylinder";
			Tax.CustomProperties = "DrawingStyle=Cylinder";
			Income.CustomProperties = "DrawingStyle=Cylinder";

			System.Windows.Forms.DataVisualization.Charting.DataPoint[] cgs = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] expenses = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] tax = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] income = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];

			decimal incomeSales = 0;	
			decimal incomeCGS = 0;
			decimal incomeExpenses = 0;
			decimal incomeTax = 0;
			decimal incomeI = 0;

			for (int i = 0; i< 12; i++)
			{
				// add month data to each series
				incomeSales = DBClass.GetMonthlySales(year, i + 1);
				
				// Sales is fetched only to derive Income. Because Income is sales minus the other
				// three parts, the four stacked values of a month add up to that month's sales.
				// For example, 400 + 300 + 100 + 200 = 1000.
				incomeCGS = DBClass.GetMonthlyTypeExpense(year, i + 1, "COST OF GOODS SOLD");
				cgs[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeCGS));
				CGS.Points.Add(cgs[i]);

				incomeExpenses = DBClass.GetMonthlyTypeExpense(year, i + 1, "EXPENSES");
				expenses[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeExpenses));
				Expenses.Points.Add(expenses[i]);

				incomeTax = DBClass.GetMonthlyTypeExpense(year, i + 1, "TAXES");
				tax[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeTax));
				Tax.Points.Add(tax[i]);

				incomeI = incomeSales - incomeCGS - incomeExpenses - incomeTax;
				income[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeI));
				Income.Points.Add(income[i]);
			}
			
			//Add series to chart
			chart1.Series.Add(CGS);
			chart1.Series.Add(Expenses);
			chart1.Series.Add(Tax);
			chart1.Series.Add(Income);
		}

		/// <summary>
		/// Draws a pie of the selected year's CGS, expenses, taxes and net income, each labelled
		/// with its amount and its share of yearly sales.
		/// </summary>
		private void createChartPercentageAnalisys()
		{
			// 3rd chart type: pie chart created for each year's major expense items (CGS, expenses, tax, net income) in terms of sales percentage			
						
			chart1.ChartAreas.Clear();
			// Clearing every collection first keeps the previous chart type's areas, legends,
			// series and titles from piling up on the new one.
			chart1.Legends.Clear();
			chart1.Series.Clear();
			chart1.Titles.Clear();
			
			System.Windows.Forms.DataVisualization.Charting.ChartArea chartArea1 = new System.Windows.Forms.DataVisualization.Charting.ChartArea();
			System.Windows.Forms.DataVisualization.Charting.Legend legend1 = new System.Windows.Forms.DataVisualization.Charting.Legend();
					
			chartArea1.Name = "ChartArea1";
						
			chart1.ChartAreas.Add(chartArea1);
			
			legend1.Name = "Sales";
			chart1.Legends.Add(legend1);
			chart1.Text = "chart1";


			// Used only in the title; the slice values come from the amountYear fields that
			// setYearAmount filled for the same selected year.
			int year = Convert.ToInt32(comboBoxYear.Text);
			
			// Add a title to chart
			System.Windows.Forms.DataVisualization.Charting.Title title = new System.Windows.Forms.DataVisualization.Charting.Title();
			title.Text = DBClass.getConfig("COMPANY_NAME") + " " + year + " Income Statement Percentage Analisys";
			chart1.Titles.Add(title);
			
			//	Prepate series for loading pie chart info
			System.Windows.Forms.DataVisualization.Charting.Series pie = new System.Windows.Forms.DataVisualization.Charting.Series();
			
			pie.Name = "Item";
			pie.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie;
			pie.CustomProperties = "PieDrawingStyle=SoftEdge";
			pie.IsValueShownAsLabel = false;			

			// The item names and itemAmount line up by index, so reordering one array requires
			// reordering the other.
			string[] items = new string[4] {"COST OF GOODS SOLD", "EXPENSES", "TAXES", "NET INCOME"};
			
			// Reads the fields that setYearAmount set, so this builder depends on CreateChart
			// having called setYearAmount first.
			decimal[] itemAmount = new decimal[4] {amountYearCGS, amountYearExpenses, amountYearTaxes, amountYearIncome};
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] chartPoint = new System.Windows.Forms.DataVisualization.Charting.DataPoint[4];
			decimal amountValue = 0;

			// Always exactly four slices, one per entry in items.
			for (int i=0; i<4; i++)
			{
				amountValue = itemAmount[i];					
				chartPoint[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(amountValue));
				chartPoint[i].LegendText = items[i];
				// Example: CGS 400 with yearly sales 1000 gives 0.4, which "P" shows as 40 percent
				// beside the "C" currency amount. Both formats follow the current culture. The
				// division is done in double, so zero sales gives Infinity or NaN in the label
				// rather than an exception.
				chartPoint[i].Label = amountValue.ToString("C") + " [" + ((double)amountValue/(double)amountYearSales).ToString("P") + "]";				
				pie.Points.Add(chartPoint[i]);
			}
			
			//Add series to chart
			chart1.Series.Add(pie);
		}

		/// <summary>
		/// Draws a pie with one slice per expense category of type EXPENSES, each valued at that
		/// category's yearly total for the selected year.
		/// </summary>
		private void createChartExpensesAnalisys()
		{
			// 4th chart type: pie chart created for each year's expense items (Account category)	
						
			chart1.ChartAreas.Clear();
			// Clearing every collection first keeps the previous chart type's areas, legends,
			// series and titles from piling up on the new one.
			chart1.Legends.Clear();
			chart1.Series.Clear();
			chart1.Titles.Clear();
			
			System.Windows.Forms.DataVisualization.Charting.ChartArea chartArea1 = new System.Windows.Forms.DataVisualization.Charting.ChartArea();
			System.Windows.Forms.DataVisualization.Charting.Legend legend1 = new System.Windows.Forms.DataVisualization.Charting.Legend();
					
			chartArea1.Name = "ChartArea1";
						
			chart1.ChartAreas.Add(chartArea1);
			
			legend1.Name = "Sales";
			chart1.Legends.Add(legend1);
			chart1.Text = "chart1";


			// The year combo box accepts typed text, and Convert.ToInt32 throws FormatException
			// when that text is not a whole number.
			int year = Convert.ToInt32(comboBoxYear.Text);
			
			// Add a title to chart
			System.Windows.Forms.DataVisualization.Charting.Title title = new System.Windows.Forms.DataVisualization.Charting.Title();
			title.Text = DBClass.getConfig("COMPANY_NAME") + " " + year + " Expense Analisys";
			chart1.Titles.Add(title);
			
			//	Prepate series for loading pie chart info
			System.Windows.Forms.DataVisualization.Charting.Series pie = new System.Windows.Forms.DataVisualization.Charting.Series();
			
			pie.Name = "Item";
			pie.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie;
			pie.CustomProperties = "PieDrawingStyle=SoftEdge";
			pie.IsValueShownAsLabel = false;			

			string SQL = "SELECT CATEGORY FROM tblEXPENSECATEGORY WHERE TYPE = 'EXPENSES'";
			// The slice count equals the number of rows returned; an empty result yields a pie
			// with no points.
			foundRows = DBClass.GetDataRows(SQL);

			// items, itemAmount and chartPoint are all sized by the row count and share index i.
			string[] items = new string[foundRows.Length];
			decimal[] itemAmount = new decimal[foundRows.Length];
			
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] chartPoint = new System.Windows.Forms.DataVisualization.Charting.DataPoint[foundRows.Length];
			
			for (int i=0; i<foundRows.Length; i++)
			{
				// The category name serves both as legend text and as the key for
				// GetYearlyCategoryExpense.
				items[i] = foundRows[i]["CATEGORY"].ToString();
				itemAmount[i] = DBClass.GetYearlyCategoryExpense(year, items[i]);				
				chartPoint[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(itemAmount[i]));
				chartPoint[i].LegendText = items[i];
				chartPoint[i].CustomProperties = "PieLabelStyle=Inside";
				// Only positive amounts get a label, so zero or negative categories keep a slice
				// entry with no percentage text.
				if (itemAmount[i] > 0)
				{
					// Share of the yearly EXPENSES total set by setYearAmount. For example, 150
					// out of 300 gives 0.5, shown as 50 percent.
					chartPoint[i].Label = "[" + ((double)itemAmount[i]/(double)amountYearExpenses).ToString("P") + "]";				
				}
				pie.Points.Add(chartPoint[i]);
			}
			
			//Add series to chart
			chart1.Series.Add(pie);
		}

		/// <summary>
		/// Mirrors createChartExpensesAnalisys for categories of type TAXES, with percentages taken
		/// against amountYearTaxes.
		/// </summary>
		private void createChartTaxesAnalisys()
		{
			// 5th chart type: pie chart created for each year's tax items (Account category)	
						
			chart1.ChartAreas.Clear();
			// Clearing every collection first keeps the previous chart type's areas, legends,
			// series and titles from piling up on the new one.
			chart1.Legends.Clear();
			chart1.Series.Clear();
			chart1.Titles.Clear();
			
			System.Windows.Forms.DataVisualization.Charting.ChartArea chartArea1 = new System.Windows.Forms.DataVisualization.Charting.ChartArea();
			System.Windows.Forms.DataVisualization.Charting.Legend legend1 = new System.Windows.Forms.DataVisualization.Charting.Legend();
					
			chartArea1.Name = "ChartArea1";
						
			chart1.ChartAreas.Add(chartArea1);
			
			legend1.Name = "Sales";
			chart1.Legends.Add(legend1);
			chart1.Text = "chart1";


			// The year combo box accepts typed text, and Convert.ToInt32 throws FormatException
			// when that text is not a whole number.
			int year = Convert.ToInt32(comboBoxYear.Text);
			
			// Add a title to chart
			System.Windows.Forms.DataVisualization.Charting.Title title = new System.Windows.Forms.DataVisualization.Charting.Title();
			title.Text = DBClass.getConfig("COMPANY_NAME") + " " + year + " Taxe Analisys";
			chart1.Titles.Add(title);
			
			//	Prepate series for loading pie chart info
			System.Windows.Forms.DataVisualization.Charting.Series pie = new System.Windows.Forms.DataVisualization.Charting.Series();
			
			pie.Name = "Item";
			pie.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie;
			pie.CustomProperties = "PieDrawingStyle=SoftEdge";
			pie.IsValueShownAsLabel = false;			

			string SQL = "SELECT CATEGORY FROM tblEXPENSECATEGORY WHERE TYPE = 'TAXES'";
			// The slice count equals the number of rows returned; an empty result yields a pie
			// with no points.
			foundRows = DBClass.GetDataRows(SQL);

			string[] items = new string[foundRows.Length];
			decimal[] itemAmount = new decimal[foundRows.Length];
			
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] chartPoint = new System.Windows.Forms.DataVisualization.Charting.DataPoint[foundRows.Length];
			
			for (int i=0; i<foundRows.Length; i++)
			{
				items[i] = foundRows[i]["CATEGORY"].ToString();
				// The category name read from the row is the key for the yearly amount.
				itemAmount[i] = DBClass.GetYearlyCategoryExpense(year, items[i]);				
				chartPoint[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(itemAmount[i]));
				chartPoint[i].LegendText = items[i];
				chartPoint[i].CustomProperties = "PieLabelStyle=Inside";
				// Only positive amounts get a percentage label; zero or negative categories still
				// add a point but stay unlabelled.
				if (itemAmount[i] > 0)
				{
					// Divided in double by the yearly TAXES total from setYearAmount. For example,
					// 25 out of 100 shows as 25 percent.
					chartPoint[i].Label = "[" + ((double)itemAmount[i]/(double)amountYearTaxes).ToString("P") + "]";				
				}
				pie.Points.Add(chartPoint[i]);
			}
			
			//Add series to chart
			chart1.Series.Add(pie);
		}

		/// <summary>
		/// Plots only the derived monthly net income of the selected year as twelve columns.
		/// </summary>
		private void createChartMonthlyNetIncome()
		{
			// 6th chart type: column chart created for each year's month with net income amount 

			chart1.ChartAreas.Clear();
			// Clearing every collection first keeps the previous chart type's areas, legends,
			// series and titles from piling up on the new one.
			chart1.Legends.Clear();
			chart1.Series.Clear();
			chart1.Titles.Clear();
			
			System.Windows.Forms.DataVisualization.Charting.ChartArea chartArea1 = new System.Windows.Forms.DataVisualization.Charting.ChartArea();
			System.Windows.Forms.DataVisualization.Charting.Legend legend1 = new System.Windows.Forms.DataVisualization.Charting.Legend();
			
			chartArea1.AxisX.LabelStyle.Interval = 1;
			chartArea1.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto;
			chartArea1.AxisX.LabelStyle.IsEndLabelVisible = false;
			chartArea1.AxisX.MajorGrid.Interval = 1;
			chartArea1.Name = "ChartArea1";
			
			chartArea1.AxisX.Title = "Month";
			chartArea1.AxisY.Title = "Dollar Amount";
			
			chart1.ChartAreas.Add(chartArea1);
			
			legend1.Name = "Sales";
			chart1.Legends.Add(legend1);
			chart1.TabIndex = 0;


			// The year combo box accepts typed text, and Convert.ToInt32 throws FormatException
			// when that text is not a whole number.
			int year = Convert.ToInt32(comboBoxYear.Text);
			
			// Add a title to chart
			System.Windows.Forms.DataVisualization.Charting.Title title = new System.Windows.Forms.DataVisualization.Charting.Title();
			title.Text = DBClass.getConfig("COMPANY_NAME") + " " + year + " Monthly Net Income";
			chart1.Titles.Add(title);
			
			//Prepare data series for income
			System.Windows.Forms.DataVisualization.Charting.Series income = new System.Windows.Forms.DataVisualization.Charting.Series();
			
			//Add series to the chart
			income.Name = "Income";
			income.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Column;
			income.CustomProperties = "DrawingStyle=Cylinder";

			System.Windows.Forms.DataVisualization.Charting.DataPoint[] netIncome = new System.Windows.Forms.DataVisualization.Charting.DataPoint[12];

			decimal incomeSales = 0;	
			decimal incomeCGS = 0;
			decimal incomeExpenses = 0;
			decimal incomeTax = 0;
			decimal incomeI = 0;

			// Month numbers 1 to 12 are passed as i + 1. Four lookups per month feed one derived
			// value, so each redraw makes 48 DBClass calls.
			for (int i = 0; i< 12; i++)
			{
				// add month data to income series
				incomeSales = DBClass.GetMonthlySales(year, i + 1);
				
				incomeCGS = DBClass.GetMonthlyTypeExpense(year, i + 1, "COST OF GOODS SOLD");
				incomeExpenses = DBClass.GetMonthlyTypeExpense(year, i + 1, "EXPENSES");
				incomeTax = DBClass.GetMonthlyTypeExpense(year, i + 1, "TAXES");				
				// Net income is sales minus CGS, expenses and tax. For example, 1000 - 400 - 300 -
				// 100 = 200.
				incomeI = incomeSales - incomeCGS - incomeExpenses - incomeTax;
				netIncome[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(0, Convert.ToDouble(incomeI));
				income.Points.Add(netIncome[i]);
			}
			
			//Add series to chart
			chart1.Series.Add(income);
		}

		/// <summary>
		/// Draws five line series over the fixed 30 years ending at thisYear and ignores the year
		/// selected in the combo box.
		/// </summary>
		private void creatChart30YearsIncomeTrend()
		{
			// 7th chart type: line charts created for Sales, CGS, Expenses, Tax, and Income over the past 30 years			
						
			chart1.ChartAreas.Clear();
			// Clearing every collection first keeps the previous chart type's areas, legends,
			// series and titles from piling up on the new one.
			chart1.Legends.Clear();
			chart1.Series.Clear();
			chart1.Titles.Clear();
			
			System.Windows.Forms.DataVisualization.Charting.ChartArea chartArea1 = new System.Windows.Forms.DataVisualization.Charting.ChartArea();
			System.Windows.Forms.DataVisualization.Charting.Legend legend1 = new System.Windows.Forms.DataVisualization.Charting.Legend();
			
			chartArea1.AxisX.LabelStyle.Interval = 1;
			chartArea1.AxisX.LabelStyle.IsEndLabelVisible = true;
			chartArea1.AxisX.MajorGrid.Interval = 1;
			chartArea1.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.None;
			chartArea1.Name = "ChartArea1";
			chartArea1.AxisX.Title = "Year";
			chartArea1.AxisY.Title = "Dollar Amount";
			
			chart1.ChartAreas.Add(chartArea1);
			
			legend1.Name = "Sales";
			chart1.Legends.Add(legend1);
			chart1.TabIndex = 0;

			// The axis is pinned to thisYear - 29 through thisYear, the same span as the year
			// list, so the points below fill it exactly.
			chartArea1.AxisX.Minimum = thisYear - 29;
			chartArea1.AxisX.Maximum = thisYear;
			

			// Add a title to chart
			System.Windows.Forms.DataVisualization.Charting.Title title = new System.Windows.Forms.DataVisualization.Charting.Title();
			title.Text = DBClass.getConfig("COMPANY_NAME") + " 30 Years Income Trend";
			chart1.Titles.Add(title);
			
			//Prepare data series for sales, CGS, expenses, taxes and income
			System.Windows.Forms.DataVisualization.Charting.Series Sales = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series CGS = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series Expenses = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series Tax = new System.Windows.Forms.DataVisualization.Charting.Series();
			System.Windows.Forms.DataVisualization.Charting.Series Income = new System.Windows.Forms.DataVisualization.Charting.Series();

			//Add series to the chart
			Sales.Name = "Sales";
			CGS.Name = "CGS";
			Expenses.Name = "Expenses";
			Tax.Name = "Tax";
			Income.Name = "Income";

			Sales.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line;
			CGS.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line;
			Expenses.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line;
			Tax.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line;
			Income.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line;

			System.Windows.Forms.DataVisualization.Charting.DataPoint[] sales = new System.Windows.Forms.DataVisualization.Charting.DataPoint[30];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] cgs = new System.Windows.Forms.DataVisualization.Charting.DataPoint[30];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] expenses = new System.Windows.Forms.DataVisualization.Charting.DataPoint[30];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] tax = new System.Windows.Forms.DataVisualization.Charting.DataPoint[30];
			System.Windows.Forms.DataVisualization.Charting.DataPoint[] income = new System.Windows.Forms.DataVisualization.Charting.DataPoint[30];

			decimal incomeSales = 0;	
			decimal incomeCGS = 0;
			decimal incomeExpenses = 0;
			decimal incomeTax = 0;
			decimal incomeI = 0;
			
			// With i from 0 to 29, startYear + i runs from thisYear - 29 up to thisYear, oldest
			// first.
			int startYear = thisYear - 29;

			for (int i = 0; i< 30; i++)
			{
				// add year data to each series
				incomeSales = DBClass.GetYearlySales(startYear + i);
				// Unlike the monthly charts, X is the actual year, so each point lines up with the
				// pinned axis range.
				sales[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(startYear + i, Convert.ToDouble(incomeSales));
				Sales.Points.Add(sales[i]);

				incomeCGS = DBClass.GetYearlyTypeExpense(startYear + i, "COST OF GOODS SOLD");
				cgs[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(startYear + i, Convert.ToDouble(incomeCGS));
				CGS.Points.Add(cgs[i]);

				incomeExpenses = DBClass.GetYearlyTypeExpense(startYear + i, "EXPENSES");
				expenses[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(startYear + i, Convert.ToDouble(incomeExpenses));
				Expenses.Points.Add(expenses[i]);

				incomeTax = DBClass.GetYearlyTypeExpense(startYear + i, "TAXES");
				tax[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(startYear + i, Convert.ToDouble(incomeTax));
				Tax.Points.Add(tax[i]);

				// Same derivation as the monthly charts, applied to yearly totals.
				incomeI = incomeSales - incomeCGS - incomeExpenses - incomeTax;
				income[i] = new System.Windows.Forms.DataVisualization.Charting.DataPoint(startYear + i, Convert.ToDouble(incomeI));
				Income.Points.Add(income[i]);
			}
			
			//Add series to chart
			chart1.Series.Add(Sales);
			chart1.Series.Add(CGS);
			chart1.Series.Add(Expenses);
			chart1.Series.Add(Tax);
			chart1.Series.Add(Income);
		}

		/// <summary>
		/// Redraws chart1 according to the current type and year selections.
		/// </summary>
		private void CreateChart()
		{
			// Must come first: the percentage, expense and tax pies read the totals it stores.
			setYearAmount();
			
			string charType = comboBoxType.Text;
			// Dispatch is by exact, case-sensitive text match against the designer's item strings.
			// Typed text that matches none of them leaves the previous chart on screen.
			if (charType.Equals("Income Statement Analisys")) 				
				createChartIncomeAnalisys();
			else if (charType.Equals("Income Statement Analisys (STA)")) 				
				createChartIncomeAnalisysSTA();
			else if (charType.Equals("Average % to Sales Analisys")) 				
				createChartPercentageAnalisys();
			else if (charType.Equals("Expense Analisys")) 				
				createChartExpensesAnalisys();
			else if (charType.Equals("Tax Analisys")) 				
				createChartTaxesAnalisys();
			else if (charType.Equals("Monthly Net Income")) 				
				createChartMonthlyNetIncome();
			else if (charType.Equals("30 Years Income Trend")) 				
				creatChart30YearsIncomeTrend();
		}

		/// <summary>
		/// Resets the five yearly totals and refills them from DBClass for the year in
		/// comboBoxYear.
		/// </summary>
		private void setYearAmount()
		{
			amountYearSales = 0;
			amountYearCGS = 0;
			amountYearExpenses = 0;
			amountYearTaxes = 0;
			amountYearIncome = 0;

			// The year combo box accepts typed text, and Convert.ToInt32 throws FormatException
			// when that text is not a whole number.
			int thisYearlySelected = Convert.ToInt32(comboBoxYear.Text);
			
			amountYearSales = DBClass.GetYearlySales(thisYearlySelected);
			
			amountYearCGS = DBClass.GetYearlyTypeExpense(thisYearlySelected, "COST OF GOODS SOLD");

			amountYearExpenses = DBClass.GetYearlyTypeExpense(thisYearlySelected, "EXPENSES");

			// Because the field was just reset to 0, the += here acts as a plain assignment.
			amountYearTaxes += DBClass.GetYearlyTypeExpense(thisYearlySelected, "TAXES");

			// Example: sales 1000, CGS 400, expenses 300 and taxes 100 leave 200. The += adds to
			// the 0 set at the top.
			amountYearIncome += amountYearSales - amountYearCGS - amountYearExpenses - amountYearTaxes;
		}

		private void btnCreate_Click(object sender, System.EventArgs e)
		{
			// Redraws using whatever type and year are currently selected or typed.
			CreateChart();
		}

		private void btnClose_Click(object sender, System.EventArgs e)
		{
			this.Close();

		}

		/// <summary>
		/// Prints whatever chart1 currently shows.
		/// </summary>
		private void btnPrint_Click(object sender, System.EventArgs e)
		{
			// Initialize receives the chart before PrintChart is called, and this handler keeps
			// that order.
			ClassChartPrinter.Initialize(chart1);
			ClassChartPrinter.PrintChart();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// The components container is released only on an explicit dispose, not when called
			// from a finalizer.
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			// Lets the base Form release the window and the child controls it owns.
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.panelMain = new System.Windows.Forms.Panel();
            this.btnCreate = new System.Windows.Forms.Button();
            this.labelType = new System.Windows.Forms.Label();
            this.comboBoxType = new System.Windows.Forms.ComboBox();
            this.labelYear = new System.Windows.Forms.Label();
            this.comboBoxYear = new System.Windows.Forms.ComboBox();
            this.btnPrint = new System.Windows.Forms.Button();
            this.btnClose = new System.Windows.Forms.Button();
            this.chart1 = new System.Windows.Forms.DataVisualization.Charting.Chart();
            this.panelMain.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chart1)).BeginInit();
            this.SuspendLayout();
            // 
            // panelMain
            // 
            this.panelMain.BackColor = System.Drawing.SystemColors.ControlDark;
            this.panelMain.Controls.Add(this.btnCreate);
            this.panelMain.Controls.Add(this.labelType);
            this.panelMain.Controls.Add(this.comboBoxType);
            this.panelMain.Controls.Add(this.labelYear);
            this.panelMain.Controls.Add(this.comboBoxYear);
            this.panelMain.Controls.Add(this.btnPrint);
            this.panelMain.Controls.Add(this.btnClose);
            this.panelMain.Controls.Add(this.chart1);
            this.panelMain.Location = new System.Drawing.Point(12, 12);
            this.panelMain.Name = "panelMain";
            this.panelMain.Size = new System.Drawing.Size(876, 525);
            this.panelMain.TabIndex = 1;
            // 
            // btnCreate
            // 
            this.btnCreate.Location = new System.Drawing.Point(636, 457);
            this.btnCreate.Name = "btnCreate";
            this.btnCreate.Size = new System.Drawing.Size(75, 23);
            this.btnCreate.TabIndex = 8;
            this.btnCreate.Text = "Create";
            this.btnCreate.UseVisualStyleBackColor = true;
            this.btnCreate.Click += new System.EventHandler(this.btnCreate_Click);
            // 
            // labelType
            // 
            this.labelType.AutoSize = true;
            this.labelType.Location = new System.Drawing.Point(247, 462);
            this.labelType.Name = "labelType";
            this.labelType.Size = new System.Drawing.Size(34, 13);
            this.labelType.TabIndex = 7;
            this.labelType.Text = "Type:";
            // 
            // comboBoxType
            // 
            this.comboBoxType.FormattingEnabled = true;
            this.comboBoxType.Items.AddRange(new object[] {
            "Income Statement Analisys",
            "Income Statement Analisys (STA)",
            "Average % to Sales Analisys",
            "Expense Analisys",
            "Tax Analisys",
            "Monthly Net Income",
            "30 Years Income Trend"});
            this.comboBoxType.Location = new System.Drawing.Point(287, 459);
            this.comboBoxType.Name = "comboBoxType";
            this.comboBoxType.Size = new System.Drawing.Size(171, 21);
            this.comboBoxType.TabIndex = 6;
            // 
            // labelYear
            // 
            this.labelYear.AutoSize = true;
            this.labelYear.Location = new System.Drawing.Point(475, 462);
            this.labelYear.Name = "labelYear";
            this.labelYear.Size = new System.Drawing.Size(32, 13);
            this.labelYear.TabIndex = 4;
            this.labelYear.Text = "Year:";
            // 
            // comboBoxYear
            // 
            this.comboBoxYear.FormattingEnabled = true;
            this.comboBoxYear.Location = new System.Drawing.Point(513, 459);
            this.comboBoxYear.Name = "comboBoxYear";
            this.comboBoxYear.Size = new System.Drawing.Size(79, 21);
            this.comboBoxYear.TabIndex = 3;
            // 
            // btnPrint
            // 
            this.btnPrint.Location = new System.Drawing.Point(717, 457);
            this.btnPrint.Name = "btnPrint";
            this.btnPrint.Size = new System.Drawing.Size(75, 23);
            this.btnPrint.TabIndex = 2;
            this.btnPrint.Text = "Print";
            this.btnPrint.UseVisualStyleBackColor = true;
            this.btnPrint.Click += new System.EventHandler(this.btnPrint_Click);
            // 
            // btnClose
            // 
            this.btnClose.Location = new System.Drawing.Point(798, 457);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 1;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // chart1
            // 
            this.chart1.Location = new System.Drawing.Point(3, 3);
            this.chart1.Name = "chart1";
            this.chart1.Size = new System.Drawing.Size(870, 448);
            this.chart1.TabIndex = 5;
            // 
            // FormChartIncome
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.SystemColors.ControlDarkDark;
            this.ClientSize = new System.Drawing.Size(900, 549);
            this.Controls.Add(this.panelMain);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormChartIncome";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Chart - Income";
            this.Load += new System.EventHandler(this.FormChartIncome_Load);
            this.panelMain.ResumeLayout(false);
            this.panelMain.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.chart1)).EndInit();
            this.ResumeLayout(false);

		}

        #endregion
    }
}
