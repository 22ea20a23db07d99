namespace DragAndDrop.My
{
    // The program's start: Visual Basic's application model, as the My namespace of a Windows
    // Forms program holds it.
    internal sealed class MyApplication : global::Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase
    {
        [global::System.STAThread]
        internal static void Main(string[] args)
        {
            MyProject.Application.Run(args);
        }

        protected override void OnCreateMainForm()
        {
            this.MainForm = new global::DragAndDrop.Form1();
        }
    }

    internal static class MyProject
    {
        private static readonly MyApplication application = new MyApplication();

        internal static MyApplication Application
        {
            get
            {
                return application;
            }
        }
    }
}
