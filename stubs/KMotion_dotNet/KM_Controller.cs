// Stand-in for the board maker's KMotion_dotNet library: it drives no server and no USB board,
// but answers as one board that is connected and ready.
using System.IO;

namespace KMotion_dotNet
{
    public delegate int KMConsoleHandler(string message);

    public enum KM_ReadyState
    {
        NotReady,
        Ready
    }

    public class KM_Controller
    {
        public event KMConsoleHandler MessageReceived;

        public int BoardID { get; } = 1;

        public string BoardType { get; } = "Stand-in board";

        public string GetFirmwareVersion()
        {
            return "0.0 (stand-in)";
        }

        public int[] GetBoards(out int count)
        {
            int[] boards = { BoardID };
            count = boards.Length;
            return boards;
        }

        public bool CheckConnected()
        {
            return true;
        }

        public KM_ReadyState CheckIsReady()
        {
            return KM_ReadyState.Ready;
        }

        // Compiles nothing: checks that the source is there, reports the load into the thread
        // and returns the path of the COFF file beside the source.
        public string CompileAndLoadCoff(int thread, string name, bool raw)
        {
            if (!File.Exists(name))
            {
                throw new FileNotFoundException("C source not found", name);
            }
            string coffPath = Path.ChangeExtension(name, ".out");
            MessageReceived?.Invoke("Loaded " + coffPath + " into thread " + thread);
            return coffPath;
        }
    }

    public class KM_CoordMotion
    {
        public KM_CoordMotion(KM_Controller controller)
        {
        }
    }

    public class KM_Interpreter
    {
        public KM_Interpreter(KM_CoordMotion coordMotion)
        {
        }
    }
}
