using System;
using System.Windows.Forms;

namespace ZenvaVex.CustomControl.Example
{
    /// <summary>
    /// Shows a cctDataGridView whose columns take their layout from the file given as the first
    /// argument, such as sample.xml or a file made with the ZenvaVex program.
    /// </summary>
    static class Program
    {
        [STAThread]
        static void Main(string[] args)
        {
            var vGrid = new cctDataGridView { Dock = DockStyle.Fill };
            vGrid.Columns.Add("colCode", "colCode");
            vGrid.Columns.Add("colName", "colName");
            vGrid.Columns.Add("colPrice", "colPrice");
            vGrid.Columns.Add("colMemo", "colMemo");
            vGrid.Rows.Add("A001", "Apple", "120", "memo");
            vGrid.Rows.Add("B002", "Banana", "80", "memo");

            // The file is applied only once the grid has columns.
            vGrid.InitializeFileName = args[0];

            var vForm = new Form { Text = "cctDataGridView example", Width = 520, Height = 200 };
            vForm.Controls.Add(vGrid);
            Application.Run(vForm);
        }
    }
}
