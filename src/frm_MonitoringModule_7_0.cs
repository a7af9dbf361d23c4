using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace Power_Config_Advanced
{
  [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
  internal partial class frm_MonitoringModule_7_0
    : global::System.Windows.Forms.Form, Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration
  {

    [global::System.Diagnostics.DebuggerNonUserCode()]
    protected override void Dispose(bool disposing)
    {
      // The finally block ensures the base form is disposed even if disposing the components
      // throws.
      try
      {
        if (disposing && this.components != null)
        {
          this.components.Dispose();
        }
      }
      finally
      {
        base.Dispose(disposing);
      }
    }


   

    public frm_MonitoringModule_7_0()
    {
      Load += new EventHandler(LoadThisForm_Load);
      // The Shown event is adapted to a parameterless call, so that work runs only once the form
      // is visible.
      Shown += new EventHandler(delegate(System.Object sender, System.EventArgs e) { FormShownForTheFirstTime(); });
      FormClosing += new FormClosingEventHandler(CloseThisForm_FormClosing);

      // One shared handler instance is kept so every control can route content or index changes to
      // the common handling with this form as the owner, and the same instance can later be
      // detached.
      _handler = new EventHandler(delegate(System.Object sender, System.EventArgs e) { mod_Functions.mod_Functions_ControlContentOrIndexChanged(RuntimeHelpers.GetObjectValue(sender), e, this); });

      // Das ist für den Windows Form-Designer erforderlich.
      InitializeComponent();
      
    }
  }
}
