// Stand-in for the ZwCAD and GstarCAD hosts, not the real programs: only the API members that the
// plug-ins call. "CAD.exe DRAWING PLUGIN.dll..." opens DRAWING (a polyline a line, "X Y;X Y..."),
// loads the plug-ins and runs the commands typed at its prompt.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace ZwSoft.ZwCAD.Runtime
{
    public interface IExtensionApplication { void Initialize(); void Terminate(); }

    public class CommandMethodAttribute : Attribute
    {
        public CommandMethodAttribute(string globalName) { GlobalName = globalName; }
        public string GlobalName { get; }
    }
}

namespace ZwSoft.ZwCAD.Geometry
{
    public struct Point2d
    {
        public Point2d(double x, double y) { X = x; Y = y; }
        public readonly double X, Y;
    }
}

namespace ZwSoft.ZwCAD.DatabaseServices
{
    using ZwSoft.ZwCAD.Geometry;

    public enum OpenMode { ForRead }

    public struct ObjectId { internal int Index; }

    public class Polyline
    {
        internal List<Point2d> Vertices;
        public int NumberOfVertices => Vertices.Count;
        public Point2d GetPoint2dAt(int index) => Vertices[index];
    }

    public class TransactionManager
    {
        internal List<Polyline> Polylines;
        public Transaction StartTransaction() => new Transaction { Polylines = Polylines };
    }

    public class Transaction : IDisposable
    {
        internal List<Polyline> Polylines;
        /// <summary>
        /// The open mode is ignored here, and the stub returns its stored polyline; ZwCAD's
        /// GetObject opens the database object in the requested mode.
        /// </summary>
        public object GetObject(ObjectId id, OpenMode mode) => Polylines[id.Index];
        /// <summary>
        /// Dispose does nothing in this stub; in ZwCAD, as in AutoCAD, disposing an uncommitted
        /// transaction aborts it.
        /// </summary>
        public void Dispose() { }
    }
}

namespace ZwSoft.ZwCAD.EditorInput
{
    using ZwSoft.ZwCAD.DatabaseServices;

    public enum PromptStatus { OK, Cancel }

    public class PromptEntityResult { public PromptStatus Status; public ObjectId ObjectId; }

    public class Editor
    {
        internal int Count;

        // The pick: the polyline's number in the drawing, typed at the prompt; anything else cancels.
        public PromptEntityResult GetEntity(string message)
        {
            Console.Write(message);
            int n;
            bool picked = int.TryParse(Console.ReadLine(), out n) && n >= 1 && n <= Count;
            return new PromptEntityResult { Status = picked ? PromptStatus.OK : PromptStatus.Cancel, ObjectId = new ObjectId { Index = n - 1 } };
        }

        public void WriteMessage(string message) => Console.Write(message);
    }
}

namespace ZwSoft.ZwCAD.ApplicationServices
{
    using ZwSoft.ZwCAD.DatabaseServices;
    using ZwSoft.ZwCAD.EditorInput;
    using ZwSoft.ZwCAD.Geometry;

    public class Document { public string Name; public Editor Editor; public TransactionManager TransactionManager; }

    public class DocumentCollection
    {
        public Document MdiActiveDocument { get; private set; }

        public Document Open(string fileName)
        {
            List<Polyline> polylines = File.ReadAllLines(fileName).Select(line => new Polyline
            {
                Vertices = line.Split(';').Select(vertex => vertex.Trim().Split(' ')).Select(xy => new Point2d(
                    double.Parse(xy[0], CultureInfo.InvariantCulture), double.Parse(xy[1], CultureInfo.InvariantCulture))).ToList()
            }).ToList();
            return MdiActiveDocument = new Document
            {
                Name = Path.GetFullPath(fileName),
                Editor = new Editor { Count = polylines.Count },
                TransactionManager = new TransactionManager { Polylines = polylines }
            };
        }
    }

    public class Application
    {
        public static DocumentCollection DocumentManager { get; } = new DocumentCollection();
        /// <summary>
        /// This stub simply calls ShowDialog, while the host's ShowModalDialog shows the form owned
        /// by the CAD main window.
        /// </summary>
        public static DialogResult ShowModalDialog(Form formToShow) => formToShow.ShowDialog();
    }
}

namespace GrxCAD.Runtime
{
    public interface IExtensionApplication : ZwSoft.ZwCAD.Runtime.IExtensionApplication { }

    public class CommandMethodAttribute : ZwSoft.ZwCAD.Runtime.CommandMethodAttribute
    {
        public CommandMethodAttribute(string globalName) : base(globalName) { }
    }
}

namespace GrxCAD.ApplicationServices
{
    public class Application : ZwSoft.ZwCAD.ApplicationServices.Application { }
}

namespace CAD
{
    using ZwSoft.ZwCAD.Runtime;

    static class Program
    {
        [STAThread]
        static void Main(string[] args)
        {
            ZwSoft.ZwCAD.ApplicationServices.Application.DocumentManager.Open(args[0]);
            var applications = new List<IExtensionApplication>();
            var commands = new Dictionary<string, Action>(StringComparer.OrdinalIgnoreCase);
            foreach (string plugin in args.Skip(1))
                foreach (Type type in Assembly.LoadFrom(plugin).GetExportedTypes())
                {
                    object instance = null;
                    if (typeof(IExtensionApplication).IsAssignableFrom(type))
                    {
                        applications.Add((IExtensionApplication)(instance = Activator.CreateInstance(type)));
                        applications.Last().Initialize();
                    }
                    foreach (MethodInfo method in type.GetMethods())
                        foreach (CommandMethodAttribute command in method.GetCustomAttributes(typeof(CommandMethodAttribute), true))
                            commands[command.GlobalName] = () => method.Invoke(method.IsStatic ? null : instance ?? (instance = Activator.CreateInstance(type)), null);
                }
            Console.Write("Comando: ");
            for (string line; (line = Console.ReadLine()) != null; Console.Write("\nComando: "))
            {
                Action command;
                if (commands.TryGetValue(line.Trim(), out command))
                    command();
                else if (line.Trim() != "")
                    Console.Write("Comando desconhecido: \"" + line.Trim() + "\".");
            }
            applications.ForEach(application => application.Terminate());
        }
    }
}
