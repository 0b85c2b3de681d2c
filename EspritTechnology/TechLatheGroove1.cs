namespace EspritTechnology
{
	/// <summary>
	/// The technology of a lathe grooving operation; an operation's Technology is one of these
	/// when the operation grooves.
	/// </summary>
	public class TechLatheGroove1
	{
	}
}
