namespace FP_Epson.My
{
	/// <summary>
	/// The part of VB's My namespace the form uses (My.Computer), which C# does not generate.
	/// </summary>
	internal static class MyProject
	{
		private static readonly Microsoft.VisualBasic.Devices.Computer m_Computer = new Microsoft.VisualBasic.Devices.Computer();

		internal static Microsoft.VisualBasic.Devices.Computer Computer
		{
			get { return m_Computer; }
		}
	}
}
