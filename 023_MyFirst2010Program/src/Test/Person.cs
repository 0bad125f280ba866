/*
 * Declares a test interface, an empty static helper, a struct holding a flag and a number, and a
 * Person class that Employee extends with an ID.
 */
namespace MyFirst2010Program.Test
{
    interface ITest
    {
        void TakeATest();

    }
    static class Module1
    {
        public static void DoSomething()
        {
        }
    }

    /// <summary>
    /// As a struct, SomeValues is copied on assignment, so setting a property on a copy leaves the
    /// original unchanged; fields start as false and 0.
    /// </summary>
    struct SomeValues
    {
        public void DoSomething()
        {
        }

        private bool _FirstValue;

        public bool FirstValue
        {
            get { return _FirstValue; }
            set { _FirstValue = value; }
        }


        private int _SecondValue;

        public int SecondValue
        {
            get { return _SecondValue; }
            set { _SecondValue = value; }
        }
    }

    /// <summary>
    /// Both names stay null until assigned; the properties store and return values without checks.
    /// </summary>
    class Person
    {

        private string _FirstName;

        private string _LastName;

        public string FirstName
        {
            get { return _FirstName; }
            set { _FirstName = value; }
        }

        public string LastName
        {
            get { return _LastName; }
            set { _LastName = value; }
        }
    }

    /// <summary>
    /// Employee inherits both name properties from Person; EmployeeID is 0 until set.
    /// </summary>
    class Employee : Person
    {

        private int _EmployeeID;

        public int EmployeeID
        {
            get { return _EmployeeID; }
            set { _EmployeeID = value; }
        }
        public Employee()
        {

            int initialValue = 5;

            Person emp = new Person()
            {
                FirstName = "Giulia",
                LastName = "Ferrante"
            };
        }
    }
}
