// Stand-in for the COM interop type CRAXDRT.Report (a Crystal Reports runtime report, not to be had
// here). The program only passes it on (026 WC_WPFCommands.Report_SendFile), so it holds no members.
namespace CRAXDRT
{
    public class Report
    {
    }
}
