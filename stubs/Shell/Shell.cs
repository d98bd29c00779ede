// Stand-in for the Windows Shell automation object (COM ProgId "Shell.Application", shell32.dll).
// FP_Epson and BelneNix create one and keep it in a field (shObj) but call none of its members.
// Mono's CreateObject finds this class by its ProgId among the assemblies beside the exe.
using System.Runtime.InteropServices;

namespace Shell32
{
	[ComVisible(true)]
	[ProgId("Shell.Application")]
	public class Shell
	{
	}
}
