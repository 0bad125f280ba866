/*
 * Drives Form1 through its own controls against a private copy of northwind.db for each test.
 * Setup copies the database into a new temporary folder, points DataDirectory at it and shows the
 * form so its Load fills the customer grid. The tests then edit grid cells or add rows through the
 * grid's BindingSource and click the save button. They check the outcome by reading the copy
 * directly with SQLite, apart from the form's own data layer. Cleanup disposes the form and
 * deletes the folder.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SQLite;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Microsoft.VisualStudio.TestTools.UnitTesting;

namespace WindowsFormsDemo.Tests
{
    [TestClass]
    public class Form1Tests
    {
        private string dataDirectory;
        private Form1 form;

        [TestInitialize]
        public void OpenForm()
        {
            // Assert.Inconclusive throws, so on any other architecture setup stops here and the
            // test reports inconclusive rather than failed.
            if (RuntimeInformation.ProcessArchitecture != Architecture.X64)
            {
                var reason = "Skipped: SQLite.Interop.dll (System.Data.SQLite 1.0.115.5) exists for x86_64 only, this is " + RuntimeInformation.ProcessArchitecture;
                Console.WriteLine(reason);
                Assert.Inconclusive(reason);
            }
            // The form's connection string names |DataDirectory|northwind.db: each test gets a fresh copy.
            dataDirectory = Path.Combine(Path.GetTempPath(), "wfd-" + Path.GetRandomFileName());
            Directory.CreateDirectory(dataDirectory);
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "northwind.db"), Path.Combine(dataDirectory, "northwind.db"));
            // Connection strings resolve |DataDirectory| from this AppDomain value, so it must be
            // set before the form is created and connects.
            AppDomain.CurrentDomain.SetData("DataDirectory", dataDirectory);

            // As Program makes it; showing it raises Load, which loads the customers.
            form = new Form1();
            form.Show();
            // Handles queued window messages before a test inspects the grid.
            Application.DoEvents();
        }

        [TestCleanup]
        public void CloseForm()
        {
            // Either field can still be null when setup stopped early, for example at the
            // architecture check.
            if (form != null) form.Dispose();
            if (dataDirectory != null) Directory.Delete(dataDirectory, true);
        }

        private T Control<T>(string name) where T : Control
        {
            // Find with true also searches nested controls; Single throws when no control or more
            // than one has the name, so a renamed control fails the test at once.
            return (T)form.Controls.Find(name, true).Single();
        }

        private DataGridViewRow CustomerRow(string customerID)
        {
            // The grid's empty new-row placeholder is skipped, and Single requires exactly one row
            // with the given ID.
            return Control<DataGridView>("customerDataGridView").Rows.Cast<DataGridViewRow>()
                .Single(r => !r.IsNewRow && (string)r.Cells["CustomerID"].Value == customerID);
        }

        /// <summary>
        /// Returns null when no Customers row has the ID, which the last test relies on for a row
        /// that was never inserted.
        /// </summary>
        private object CompanyNameInDatabase(string customerID)
        {
            using (var connection = new SQLiteConnection("data source=" + Path.Combine(dataDirectory, "northwind.db")))
            using (var command = new SQLiteCommand("SELECT CompanyName FROM Customers WHERE CustomerID = @id", connection))
            {
                connection.Open();
                command.Parameters.AddWithValue("@id", customerID);
                return command.ExecuteScalar();
            }
        }

        [TestMethod]
        public void Load_ShowsTheSeededCustomersInTheGrid()
        {
            var rows = Control<DataGridView>("customerDataGridView").Rows.Cast<DataGridViewRow>().Where(r => !r.IsNewRow).ToList();
            // The comparison is ordered, so the grid must show exactly these five IDs from the
            // seeded copy, in this order.
            CollectionAssert.AreEqual(new[] { "ALFKI", "ANATR", "ANTON", "AROUT", "BERGS" },
                rows.Select(r => r.Cells["CustomerID"].Value).ToArray());
            Assert.AreEqual("Alfreds Futterkiste", CustomerRow("ALFKI").Cells["CompanyName"].Value);
        }

        [TestMethod]
        public void Save_WritesACompanyNameEditedInTheGrid()
        {
            // Setting the cell writes through the binding to the Customer entity, which the save
            // click then persists.
            CustomerRow("ANTON").Cells["CompanyName"].Value = "Antonio Moreno Tacos";
            Control<Button>("saveButton").PerformClick();

            Assert.AreEqual("Antonio Moreno Tacos", CompanyNameInDatabase("ANTON"));
            // A row that was not edited keeps its seeded name, so only the changed customer was
            // written.
            Assert.AreEqual("Around the Horn", CompanyNameInDatabase("AROUT"));
        }

        [TestMethod]
        public void Save_FailsForACustomerWithoutCompanyName()
        {
            // A name cleared in the grid: the entity refuses null.
            Assert.ThrowsException<ConstraintException>(() => CustomerRow("ALFKI").Cells["CompanyName"].Value = null);

            // A new row given only its key: the store refuses it on Save, and nothing is written.
            var binding = (BindingSource)Control<DataGridView>("customerDataGridView").DataSource;
            // AddNew asks the bound list for a new Customer, which starts out with only its
            // defaults.
            var customer = (Customer)binding.AddNew();
            customer.CustomerID = "NOCOM";
            ((ICancelAddNew)binding.List).EndNew(binding.IndexOf(customer)); // as the grid commits its new row
            // The save click lets the store's refusal surface as UpdateException, whose inner
            // exception must name the column.
            var error = Assert.ThrowsException<UpdateException>(() => Control<Button>("saveButton").PerformClick());
            StringAssert.Contains(error.InnerException.Message, "CompanyName");

            Assert.IsNull(CompanyNameInDatabase("NOCOM"));
            // ALFKI keeps its seeded name because the null assignment above was refused before it
            // reached the entity.
            Assert.AreEqual("Alfreds Futterkiste", CompanyNameInDatabase("ALFKI"));
        }
    }
}
