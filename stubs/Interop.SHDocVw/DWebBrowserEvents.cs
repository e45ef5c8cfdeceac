// Stand-in for the COM interop type SHDocVw.DWebBrowserEvents (the web browser control's event
// sink, not to be had here): the members that the program's sink (026 ucWebClientBrowser) implements.
namespace SHDocVw
{
    public interface DWebBrowserEvents
    {
        void BeforeNavigate(string URL, int Flags, string TargetFrameName, ref object PostData, string Headers, ref bool Cancel);
        void NavigateComplete(string URL);
        void StatusTextChange(string Text);
        void ProgressChange(int Progress, int ProgressMax);
        void DownloadComplete();
        void CommandStateChange(int Command, bool Enable);
        void DownloadBegin();
        void NewWindow(string URL, int Flags, string TargetFrameName, ref object PostData, string Headers, ref bool Processed);
        void TitleChange(string Text);
        void FrameBeforeNavigate(string URL, int Flags, string TargetFrameName, ref object PostData, string Headers, ref bool Cancel);
        void FrameNavigateComplete(string URL);
        void FrameNewWindow(string URL, int Flags, string TargetFrameName, ref object PostData, string Headers, ref bool Processed);
        void Quit(ref bool Cancel);
        void WindowMove();
        void WindowResize();
        void WindowActivate();
        void PropertyChange(string Property);
    }
}
