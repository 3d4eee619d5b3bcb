/*
 * Reads status from a motion controller when the form loads, then compiles and downloads one C
 * source file up to 500 times, logging each result to the console. The constructor builds a chain
 * of objects: first the controller, then a coordinated-motion object wrapping it, then an
 * interpreter wrapping that. The controller property keeps a console-message handler attached to
 * whichever controller is current. Compile errors are logged and the loop goes on. The loop stops
 * early only when tcc67.exe is not found beside the executable.
 */
using KMotion_dotNet;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace KFlopTCCTester
{
    [DesignerGenerated()]
    public class Form1 : Form
    {
        private IContainer components;

        public Form1()
        {
            Load += Form1_Load;
            // Assigning through the property rather than the field is what subscribes the message
            // handler. The controller must exist before the next two lines, because each object is
            // built from the previous one.
            ThisController = new KM_Controller();
            ThisCoordMotion = new KM_CoordMotion(ThisController);
            ThisInterpreter = new KM_Interpreter(ThisCoordMotion);
            InitializeComponent();
        }
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                // The designer may leave components null when the form holds no components, so it
                // is disposed only when present.
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            SuspendLayout();
            AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(473, 254);
            Name = "Form1";
            StartPosition = FormStartPosition.CenterScreen;
            Text = "Form1";
            ResumeLayout(false);
        }

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ThisController")]
        private KM_Controller _ThisController;

        public virtual KM_Controller ThisController
        {
            get
            {
                return _ThisController;
            }
            // Synchronized locks on the form instance, so two setters cannot swap the controller
            // and its subscription at the same time.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate still removes the earlier subscription, because delegates to
                // the same method and target compare equal. This keeps one subscription per
                // controller and moves it to the new one.
                KMConsoleHandler handler = ThisController_MessageReceived;
                if (_ThisController != null)
                {
                    _ThisController.MessageReceived -= handler;
                }

                _ThisController = value;
                if (_ThisController != null)
                {
                    _ThisController.MessageReceived += handler;
                }
            }
        }

        /// <summary>
        /// Echoes every controller console message to standard output and always returns 0.
        /// </summary>
        private int ThisController_MessageReceived(string message)
        {
            Console.WriteLine("Controller Message received: " + message);
            return 0;
        }

        // declare or create instances of Coordmotion and Interpreter
        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ThisCoordMotion")]
        private KM_CoordMotion _ThisCoordMotion;

        public virtual KM_CoordMotion ThisCoordMotion
        {
            get
            {
                return _ThisCoordMotion;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ThisCoordMotion = value;
            }
        }

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ThisInterpreter")]
        private KM_Interpreter _ThisInterpreter;

        public virtual KM_Interpreter ThisInterpreter
        {
            get
            {
                return _ThisInterpreter;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ThisInterpreter = value;
            }
        }

        private void Form1_Load(object sender, EventArgs e)
        {
            string applicationFolder;
            // get the current application folder
            applicationFolder = System.IO.Path.GetDirectoryName(Application.ExecutablePath);
            // perform some checks to see if the device is ready before we start calling KMotion functions
            Console.WriteLine("  FIRMWARE v" + ThisController.GetFirmwareVersion());
            // Only the board count is printed; the returned board array is not used.
            ThisController.GetBoards(out int count);
            Console.WriteLine("  Boards total: " + count);
            Console.WriteLine("  Board ID: " + ThisController.BoardID);
            Console.WriteLine("  Board Type: " + ThisController.BoardType);
            Console.WriteLine("  Board is connected: " + ThisController.CheckConnected());
            Console.WriteLine("  Board is ready: " + (int)ThisController.CheckIsReady());
            Console.WriteLine("--------------------------------------------------------------");
            // -------------------------------------------- LOOP=500 TO COMPILE AND DOWNLOAD A C SOURCE FILE with TCC67.exe Tester ---------------------------------------------
            // this demo uses an absolute path string
            string FullCSourcePath = applicationFolder + @"\C_Code\SomethingSimple.c";
            string FullCoffPath;
            // The attempt counter starts at 1, so the do-while runs attempts 1 through 500. After
            // attempt 500 it becomes 501 and the condition fails.
            int loop = 1;
            do
            {
                // first see if calling tcc67.exe is something that is failing or missing
                if (System.IO.File.Exists(applicationFolder + @"\tcc67.exe"))
                {
                    // The existence check repeats on every pass, so removing the file mid-run ends
                    // the loop at that attempt.
                    try
                    {
                        // Use dll call to run "tcc67.exe sourcefile.c" to convert C source to COFF binary .out file
                        FullCoffPath = ThisController.CompileAndLoadCoff(4, FullCSourcePath, false);
                        Console.WriteLine("Successful compilation/download #" + loop + " returned:<" + FullCoffPath + ">");
                    }
                    catch (Exception ex)
                    {
                        // Only the exception message is logged. The counter still advances, so one
                        // failure does not stop later attempts.
                        Console.WriteLine("ERROR TRAPPED ATTEMPTING EXECUTION #" + loop + ": " + ex.Message);
                    }
                }
                else
                {
                    Console.WriteLine("ERROR: TCC67.exe is missing on attempt #" + loop + ". Stop attempting compiles.");
                    // Leaves the do-while at once and skips the counter update, so the log shows
                    // the attempt number that failed.
                    break;
                    // abort compile attempts and do not continue attempting subsequent compilations
                }

                // prepare for next compile and keep track of the attempt number
                loop = loop + 1;
            }
            while (loop <= 500);
        }

    }
}
