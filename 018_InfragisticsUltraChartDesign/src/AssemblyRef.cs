/*
 * Defines a constant resource base name for this design assembly's strings.
 */
namespace Infragistics.UltraChart.Design
{
	internal class AssemblyRef
	{
		public const string BaseResourceName = "Infragistics.UltraChart.Design.Strings";

		public AssemblyRef()
		{
		}
	}
}
