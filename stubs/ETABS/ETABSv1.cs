// Stand-in for the ETABS API (ETABSv1), which no package registry serves: a plain stand-in for the
// host program, holding only the members the program calls. "Attaching" to ETABS reads the model from
// the plain-text file named by the environment variable ETABS_MODEL, one line a frame force result:
//   frame, combination, station, P, V2, V3, T, M2, M3      (tonnes and metres; '#' starts a comment)
// With ETABS_MODEL unset no ETABS is running; a missing or empty file is an empty model.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;

namespace ETABSv1
{
    public enum eUnits
    {
        Ton_m_C = 12
    }

    public enum eItemTypeElm
    {
        ObjectElm = 0
    }

    public interface cHelper
    {
        cOAPI GetObject(string typeName);
    }

    public interface cOAPI
    {
        cSapModel SapModel { get; }
    }

    public interface cSapModel
    {
        cFrameObj FrameObj { get; }
        cCombo RespCombo { get; }
        cAnalysisResults Results { get; }
        int SetPresentUnits(eUnits Units);
    }

    public interface cFrameObj
    {
        int GetNameList(ref int NumberNames, ref string[] MyName);
    }

    public interface cCombo
    {
        int GetNameList(ref int NumberNames, ref string[] MyName);
    }

    public interface cAnalysisResultsSetup
    {
        int DeselectAllCasesAndCombosForOutput();
        int SetComboSelectedForOutput(string Name, bool Selected = true);
    }

    public interface cAnalysisResults
    {
        cAnalysisResultsSetup Setup { get; }
        int FrameForce(string Name, eItemTypeElm ItemTypeElm, ref int NumberResults, ref string[] Obj,
            ref double[] ObjSta, ref string[] Elm, ref double[] ElmSta, ref string[] LoadCase,
            ref string[] StepType, ref double[] StepNum, ref double[] P, ref double[] V2, ref double[] V3,
            ref double[] T, ref double[] M2, ref double[] M3);
    }

    /// <summary>Attaches to "the running ETABS": the model file named by ETABS_MODEL.</summary>
    public class Helper : cHelper
    {
        public cOAPI GetObject(string typeName)
        {
            string path = Environment.GetEnvironmentVariable("ETABS_MODEL");
            if (typeName != "CSI.ETABS.API.ETABSObject" || path == null)
                throw new COMException("No running instance of " + typeName + " found.");
            return new Model(path);
        }
    }

    /// <summary>The model: its results, one a line of the file, and the combinations selected for output.</summary>
    class Model : cOAPI, cSapModel, cFrameObj, cCombo, cAnalysisResults, cAnalysisResultsSetup
    {
        readonly List<string[]> rows = new List<string[]>();
        readonly HashSet<string> selected = new HashSet<string>();

        public Model(string path)
        {
            if (!File.Exists(path)) return;
            foreach (string line in File.ReadAllLines(path))
                if (line.Trim().Length > 0 && !line.TrimStart().StartsWith("#"))
                    rows.Add(line.Split(',').Select(s => s.Trim()).ToArray());
        }

        public cSapModel SapModel => this;
        public cFrameObj FrameObj => this;
        public cCombo RespCombo => this;
        public cAnalysisResults Results => this;
        public cAnalysisResultsSetup Setup => this;

        /// <summary>The file is in tonnes and metres, the one unit set the stand-in knows.</summary>
        public int SetPresentUnits(eUnits Units) => 0;

        static int Names(IEnumerable<string> names, ref int NumberNames, ref string[] MyName)
        {
            MyName = names.Distinct().ToArray();
            NumberNames = MyName.Length;
            return 0;
        }

        int cFrameObj.GetNameList(ref int NumberNames, ref string[] MyName) =>
            Names(rows.Select(r => r[0]), ref NumberNames, ref MyName);

        int cCombo.GetNameList(ref int NumberNames, ref string[] MyName) =>
            Names(rows.Select(r => r[1]), ref NumberNames, ref MyName);

        public int DeselectAllCasesAndCombosForOutput()
        {
            selected.Clear();
            return 0;
        }

        public int SetComboSelectedForOutput(string Name, bool Selected = true)
        {
            if (!rows.Any(r => r[1] == Name)) return 1;
            if (Selected) selected.Add(Name); else selected.Remove(Name);
            return 0;
        }

        /// <summary>The results of the frame for the selected combinations, in the file's order.</summary>
        public int FrameForce(string Name, eItemTypeElm ItemTypeElm, ref int NumberResults, ref string[] Obj,
            ref double[] ObjSta, ref string[] Elm, ref double[] ElmSta, ref string[] LoadCase,
            ref string[] StepType, ref double[] StepNum, ref double[] P, ref double[] V2, ref double[] V3,
            ref double[] T, ref double[] M2, ref double[] M3)
        {
            if (!rows.Any(r => r[0] == Name)) return 1;
            var found = rows.Where(r => r[0] == Name && selected.Contains(r[1])).ToArray();
            double[] Column(int i) => found.Select(r => double.Parse(r[i], CultureInfo.InvariantCulture)).ToArray();
            NumberResults = found.Length;
            Obj = found.Select(r => r[0]).ToArray();
            Elm = Obj;
            LoadCase = found.Select(r => r[1]).ToArray();
            StepType = found.Select(r => "").ToArray();
            StepNum = new double[found.Length];
            ObjSta = Column(2);
            ElmSta = ObjSta;
            P = Column(3);
            V2 = Column(4);
            V3 = Column(5);
            T = Column(6);
            M2 = Column(7);
            M3 = Column(8);
            return 0;
        }
    }
}
