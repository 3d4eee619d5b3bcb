/*
 * Main passes the command line to the one shared MyApplication, whose Run asks OnCreateMainForm
 * for the main window, and user settings are set to be saved when the program exits.
 */
using System;
using Microsoft.VisualBasic.ApplicationServices;

namespace KFlopTCCTester.My
{
    // What Visual Basic's application framework supplies: the one application, which starts Form1.
    internal static class MyProject
    {
        internal static MyApplication Application { get; } = new MyApplication();
    }

    internal class MyApplication : WindowsFormsApplicationBase
    {
        public MyApplication()
        {
            SaveMySettingsOnExit = true;
        }

        protected override void OnCreateMainForm()
        {
            MainForm = new Form1();
        }

        [STAThread]
        internal static void Main(string[] args)
        {
            MyProject.Application.Run(args);
        }
    }
}
