/*
 * Relays the designer control's COM event callbacks to the AxCRDesignerCtrl11 wrapper by wrapping
 * each callback's arguments in an event-args object and calling the wrapper's matching Raise
 * method.
 */
using System;

namespace AxCRDESIGNERCTRLLib11
{
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxCRDesignerCtrl11EventMulticaster : CRDESIGNERCTRLLib11._ICRDesignerCtrlEvents
    {
        private AxCRDesignerCtrl11 parent;

        public AxCRDesignerCtrl11EventMulticaster(AxCRDesignerCtrl11 parent)
        {
            this.parent = parent;
        }

        public virtual void Changed()
        {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnChanged(parent, e);
        }

        public virtual void ShowHelp(string keyword)
        {
            _ICRDesignerCtrlEvents_ShowHelpEvent e = new _ICRDesignerCtrlEvents_ShowHelpEvent(keyword);
            parent.RaiseOnShowHelp(parent, e);
        }

        public virtual void RequestDataSources(CRDESIGNERCTRLLib11.CRDataSourceType type, ref object result)
        {
            _ICRDesignerCtrlEvents_RequestDataSourcesEvent e = new _ICRDesignerCtrlEvents_RequestDataSourcesEvent(type, result);
            parent.RaiseOnRequestDataSources(parent, e);
            // Copies the handlers' value back into the ref parameter so the COM caller receives
            // it; otherwise any result a handler set would be lost.
            result = e.result;
        }
    }
}
