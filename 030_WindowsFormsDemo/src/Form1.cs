using System;
using System.Data.Objects;
using System.Windows.Forms;

namespace WindowsFormsDemo
{
    /// <summary>
    /// Shows the Northwind customers in a grid; Save writes the edits made in the grid.
    /// </summary>
    public partial class Form1 : Form
    {
        private NorthwindEntities northwindContext;

        public Form1()
        {
            InitializeComponent();
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            northwindContext = new NorthwindEntities();
            // The result is bound as a list the context tracks, so rows edited or added in the grid
            // are saved by SaveChanges.
            customerBindingSource.DataSource = northwindContext.Customers.Execute(MergeOption.AppendOnly);
        }

        private void saveButton_Click(object sender, EventArgs e)
        {
            customerBindingSource.EndEdit();
            northwindContext.SaveChanges();
        }
    }
}
