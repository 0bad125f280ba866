/*
 * Creates a Test.Employee, then runs SomeValues' and Module1's DoSomething in turn.
 */
namespace MyFirst2010Program
{
    static class Program
    {
        static void Main()
        {
            new Test.Employee();
            new Test.SomeValues().DoSomething();
            Test.Module1.DoSomething();
        }
    }
}
