// Stand-in for VB6 compatibility's TextBoxArray (Microsoft.VisualBasic.Compatibility), which is
// not to be had here: the component with the constructor and ISupportInitialize that Frm_EULA's
// designer uses.
namespace Microsoft.VisualBasic.Compatibility.VB6
{
    using System.ComponentModel;

    public class TextBoxArray : Component, ISupportInitialize
    {
        public TextBoxArray(IContainer container)
        {
            container.Add(this);
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
