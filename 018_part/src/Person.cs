/// <summary>
/// Keeps a last name in a private field, readable through a get-only property.
/// </summary>
public class Person
{
    private string _lastName;
    public Person()
    {
    }
    public string LastName 
    { 
        get
		{
		    return _lastName;
		}
    }
}
