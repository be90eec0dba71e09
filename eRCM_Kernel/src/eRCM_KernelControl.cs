/*
 * Holds one compressor unit's data, operating state and results in fixed-size tables and fields
 * that LoadViewerFile fills and the calculation code reads and writes. Per-cylinder, per-throw,
 * per-stage and per-load-step arrays are sized one past their maximum and used from index 1. The
 * enums name some of the column numbers used in the he, ce, stg and thr tables. Nearly every
 * public accessor is a thin read that checks the index. Out-of-range requests return 0, false, ""
 * or a named sentinel instead of throwing, and most numbers are handed out as float.
 */
using System;
using System.IO;

namespace eRCM_Kernel
{
    /// <summary>Column names of HECylinderInfo/CECylinderInfo and ThrowInfo.</summary>
    public class CEngine
    {
        /// <summary>
        /// CylStage 17, CylBore 18 and CylUseVES 20 match the columns the loader writes for stage,
        /// bore and end-active. ThrowHECylIdx and ThrowCECylIdx match throw columns 128 and 133.
        /// </summary>
        public enum CylinderInfo { CylPistonDisp = 9, CylStage = 17, CylBore = 18, CylTailArea = 19, CylUseVES = 20, CylMWP = 24 }
        public enum ThrowInfo { ThrowCrankAngle1_degATDC = 108, ThrowCrankAngle2_degATDC = 109, ThrowReversalPercent = 110, ThrowHECylIdx = 128, ThrowCECylIdx = 133 }
    }

    public static class Module_Main
    {
        public enum HeInfo { TB_Index = 17, Bore = 18 }
    }

    /// <summary>StageInfo columns.</summary>
    public enum CompressorStages { Ps_ = 1, Pd_ = 2, Ts1 = 21 }
    /// <summary>
    /// iGas_k 7 is the stage column where the loader stores K, and iPsFlange shares column 26 with
    /// dcp_Ps.
    /// </summary>
    public enum MW_StageInfo { iGas_k = 7, iRp = 8, iPdFlange = 22, iPsFlange = 26, iPower = 121 }
    public enum enumValueIndex { dcp_Ps = 26, dcp_Pd = 22, dcp_BBV1_BaseLoad = 121, dcp_BBV1Pe = 127, dcp_BBV2Pe = 128, dcp_DisplacementEnd1 = 133, dcp_RodLoadComp = 150, dcp_RodLoadTens = 151 }
    public enum enumMfg { sfAPI_618 = 100, sfMariemont = 101 }
    public enum enumInfoSetting { sfHeadEnd = 1, sfCrankEnd = 2 }
    public enum enumInfoKW { sfActualPR = 145 }

    /// <summary>The calculation kernel: the unit's data, its operating state and its results.</summary>
    public partial class eRCM_KernelControl
    {
        /// <summary>
        /// Arrays are sized Max+1 so that indices 1..Max are usable. NCol gives each table row
        /// columns 0 to 159.
        /// </summary>
        internal const int MaxStg = 6, MaxThr = 10, MaxCyl = 10, MaxLS = 100, NCol = 160, MaxInfo = 64;
        /// <summary>
        /// These two sentinels mark values that were never given. Missing is the load-step bound
        /// default, and NoData is the cooler-temperature, per-throw BHP and stage delta-pressure
        /// default.
        /// </summary>
        internal const double Missing = -2000000000.0, NoData = 99999.0;

        /// <summary>
        /// Held in a static field, so it is shared by every kernel instance.
        /// </summary>
        static string licensePayload;

        // unit data (file) and result columns
        internal double[,] he = new double[MaxCyl + 1, NCol], ce = new double[MaxCyl + 1, NCol];
        internal double[,] stg = new double[MaxStg + 1, NCol], thr = new double[MaxThr + 1, NCol];
        /// <summary>
        /// rng has 13 columns: 1 to 10 hold unit-wide range limits copied into every row, and 11
        /// and 12 hold each stage's suction temperature limits.
        /// </summary>
        internal double[,] rng = new double[MaxStg + 1, 13];
        internal int nStages, nThrows, nCyls, nLS;
        internal int[] cylThrow = new int[MaxCyl + 1], cylStage = new int[MaxCyl + 1];
        internal bool[] cylTandem = new bool[MaxCyl + 1], cylOmitted = new bool[MaxCyl + 1], vvpPresent = new bool[MaxCyl + 1];
        internal double[] nonLube = new double[MaxCyl + 1], mechEffCyl = new double[MaxCyl + 1], vvpOpen = new double[MaxCyl + 1], bhpCyl = new double[MaxCyl + 1];
        /// <summary>
        /// The second index is the cylinder end: 0 is head end and 1 is crank end. baseClr holds a
        /// fraction, not a percent.
        /// </summary>
        internal double[,] baseClr = new double[MaxCyl + 1, 2], vvcpAddClr = new double[MaxCyl + 1, 2], dropIn = new double[MaxCyl + 1, 2], dropOut = new double[MaxCyl + 1, 2];
        internal bool[,] endActive = new bool[MaxCyl + 1, 2];
        internal bool[] throwBlank = new bool[MaxThr + 1];
        internal double[] nrlComp = new double[MaxThr + 1], nrlTens = new double[MaxThr + 1], throwPhase = new double[MaxThr + 1];
        /// <summary>
        /// '\0' means no verdict has been set; ACI_ThrowsPassedNRL reports that as 'P'.
        /// </summary>
        internal char[] throwPassed = new char[MaxThr + 1];
        internal double[] coolerOutF = new double[MaxStg + 1], coolerDrop = new double[MaxStg + 1], suctLineDrop = new double[MaxStg + 1],
            dischLineDrop = new double[MaxStg + 1], fixedInterPsig = new double[MaxStg + 1], stageFlow = new double[MaxStg + 1], maxCoolerFlow = new double[MaxStg + 1];
        internal bool[] dynK = new bool[MaxStg + 1];
        internal int[] stageGas = new int[MaxStg + 1];
        internal string[] lsName = new string[MaxLS + 1];
        internal bool[] lsActive = new bool[MaxLS + 1];
        internal int[] lsColor = new int[MaxLS + 1];
        internal double[,] lsBound = new double[MaxLS + 1, 4];
        /// <summary>
        /// The first index is the load step, then the cylinder, then the end (0 head, 1 crank). In
        /// this class, lsClrOverride is written only by ACI_SetLSCylEndEffClr.
        /// </summary>
        internal double[,,] lsClr = new double[MaxLS + 1, MaxCyl + 1, 2], lsOpen = new double[MaxLS + 1, MaxCyl + 1, 2], lsClrOverride = new double[MaxLS + 1, MaxCyl + 1, 2];
        internal bool[,,] lsEndActive = new bool[MaxLS + 1, MaxCyl + 1, 2];
        /// <summary>
        /// Starts with a single row filled by the constructor. The loader replaces it with
        /// analyses+1 rows of 33 entries, indexed by component 1 to 32.
        /// </summary>
        internal double[][] gasAnalysis = new double[1][];
        internal int gasMethod;
        internal string[] infoName = new string[MaxInfo + 1], infoData = new string[MaxInfo + 1];
        /// <summary>
        /// Row 0 and row 1 take the first and second number of each DerateN entry, for N from 1 to
        /// 21.
        /// </summary>
        internal double[,] derate = new double[2, 22];
        /// <summary>
        /// Rows 1 to 5 hold the two speeds of each RPM constraint row; row 0 is unused.
        /// </summary>
        internal double[,] rpmConstrSpeed = new double[6, 2];
        internal string[] rpmConstrLS = new string[6];
        internal int rpmConstrInUse;
        internal bool ptConstrInUse;

        // unit scalars
        internal string unitName = "", frameName = "", oemName = "", created = "", createdBy = "", createdWith = "", notes = "";
        internal int oemId, special2StageMode, viewerLSApproach, lsSelectionOnFlow, usersLimits, ignoreInternalGRL;
        internal bool allowPrint = true, engineInUse;
        internal bool fileLocked; internal string verifierNote = "";
        internal double atmPress = 14.696, elevation, ambientF = 60, relHumidity, basePsia = 14.65, baseR = 519.67;
        internal double ratedRPM, ratedHP, stroke, conRod, mechEff = 0.95, fixedAux, friction, auxExp = 1, hpAdj = 1, flowAdj = 1;
        internal double minVE = 0.2, minVEd = 0.3, maxVE = 1, minRevDeg = 15, minOppForce = 3, bhpPerThrow = NoData, absMinRatio = 1.0, absMaxRatio = 10, absMinLoad;
        internal double driverMaxHP, engineMaxRPM, fuelA0, fuelA1, fuelA2;

        // operating state
        internal double rpm, ratedTorque = 1, maxAllowedBHP, torqueLimit = 100, driverBHP, torqueOverShoot = 1;
        /// <summary>
        /// LoadViewerFile saves these two filters before Reset and restores them after it.
        /// </summary>
        internal ulong errors, warnings, userFilter = LimitErrorsNoneRefValue, limitsFilter = LimitErrorsNoneRefValue;
        internal double unitBHP, unitFlow, fuelRate;
        internal bool aciOnly, isHost;

        public eRCM_KernelControl()
        {
            // Gives row 0 an array before any load, so the gas accessors work on a new kernel.
            gasAnalysis[0] = new double[33];
            // Marks bound 1 of every load step, including slot 0, as Missing.
            for (int l = 0; l <= MaxLS; l++) lsBound[l, 1] = Missing;
        }

        /// <summary>Keeps the licence payload; nothing is decoded or checked here.</summary>
        public static void SetLicense(string encodedPayload) { licensePayload = encodedPayload; }

        /// <summary>
        /// aciOnly is true only for exactly this value; any other double, even a near one, clears
        /// it.
        /// </summary>
        public void ACI_Only(double key) { aciOnly = key == 17.58177; }
        public void ACI_IseRCMHost(bool host) { isHost = host; }
        public string KernelVersion => "eRCM Kernel 1.0";
        /// <summary>
        /// null is treated as an empty string.
        /// </summary>
        public string RemoveDoubleQoutes(string s) => (s ?? "").Replace("\"", "");

        public string ACI_InternetCleanup(string path)
        {
            if (string.IsNullOrEmpty(path)) return "";
            if (path.StartsWith("file:", StringComparison.OrdinalIgnoreCase))
            {
                path = path.Substring(5).TrimStart('/');
                if (path.Length > 1 && path[1] != ':' && Path.DirectorySeparatorChar == '/') path = "/" + path;
            }
            return Uri.UnescapeDataString(path);
        }

        /// <summary>
        /// Returns the full path only when the path names an existing file or directory; otherwise
        /// it returns "".
        /// </summary>
        public string ACI_SafeDir(string path, int mode) => !string.IsNullOrEmpty(path) && (File.Exists(path) || Directory.Exists(path)) ? Path.GetFullPath(path) : "";

        // ---- sizes and counts
        public int MaxNumberOfStages => MaxStg;
        public int MaxNumberOfThrows => MaxThr;
        public int MaxNumberOfCylinders => MaxCyl;
        public int MaxNumberOfLoadSteps => MaxLS;
        public int NumberOfStages => nStages;
        public int NumberOfThrows => nThrows;
        public int NumberOfCylinders => nCyls;
        public int NumberOfLoadSteps => nLS;

        /// <summary>
        /// An out-of-range row or column gives 0 instead of an exception. The generic form gives
        /// default(T), which is false, 0 or null; the string callers turn null into "".
        /// </summary>
        static double Get(double[,] a, int r, int c) => r >= 0 && c >= 0 && r < a.GetLength(0) && c < a.GetLength(1) ? a[r, c] : 0;
        static T Get<T>(T[] a, int i) => i >= 0 && i < a.Length ? a[i] : default(T);

        // ---- tables
        public float HECylinderInfo(int cyl, int col) => (float)(col == 143 ? Get(dropIn, cyl, 0) * 100 : Get(he, cyl, col));
        public float CECylinderInfo(int cyl, int col) => (float)(col == 143 ? Get(dropOut, cyl, 1) * 100 : Get(ce, cyl, col));
        public float StageInfo(int stage, int col) => (float)(Get(stg, stage, col));
        public float ThrowInfo(int thrw, int col) => (float)(Get(thr, thrw, col));
        public float RangeInfo(int row, int col) => (float)(Get(rng, row, col));

        // ---- per cylinder
        public int ACI_CylindersThrowNum(int c) => Get(cylThrow, c);
        public int ACI_CylinderStage(int c) => Get(cylStage, c);
        public bool ACI_CylinderIsTandem(int c) => Get(cylTandem, c);
        public bool ACI_CylindersOmitted(int c) => Get(cylOmitted, c);
        /// <summary>
        /// Out of range gives 1.0, not the 0 that Get would return.
        /// </summary>
        public float ACI_CylindersNonLunbeFactor(int c) => (float)(c >= 0 && c <= MaxCyl ? nonLube[c] : 1.0);
        public float ACI_CylinderMechEffCyl(int c) => (float)(c >= 0 && c <= MaxCyl ? mechEffCyl[c] : 1.0);
        public bool VVPpresent(int c) => Get(vvpPresent, c);
        public float ACI_VVPPercentOpen(int c) => (float)(Get(vvpOpen, c));
        public float ACI_BHPPerCylinder(int c) => (float)(Get(bhpCyl, c));

        // ---- per throw
        public bool ACI_ThrowLeftBlank(int t) => Get(throwBlank, t);
        public float ACI_ThrowsMaxNRLCompression(int t) => (float)(Get(nrlComp, t));
        public float ACI_ThrowsMaxNRLTension(int t) => (float)(Get(nrlTens, t));
        /// <summary>
        /// A throw outside 1..MaxThr, or one with no verdict set, reports 'P'. The setter below
        /// also accepts index 0.
        /// </summary>
        public char ACI_ThrowsPassedNRL(int t) => t >= 1 && t <= MaxThr && throwPassed[t] != '\0' ? throwPassed[t] : 'P';
        public void ACI_SetThrowsPassedNRL(int t, char c) { if (t >= 0 && t <= MaxThr) throwPassed[t] = c; }

        // ---- per stage
        public float ACI_FlowPerStage(int s) => (float)(Get(stageFlow, s));
        /// <summary>
        /// Out of range gives NoData, the same value the loader gives to unused stages.
        /// </summary>
        public float ACI_StageDataGasCooledTempF(int s) => (float)(s >= 1 && s <= MaxStg ? coolerOutF[s] : NoData);
        public bool ACI_StageDataUseDynamicGasK(int s) => Get(dynK, s);
        public float ACI_MaxCoolerFlow(int k) => (float)(Get(maxCoolerFlow, k));

        // ---- load steps
        public string LoadStepName(int ls) => Get(lsName, ls) ?? "";
        public bool ACI_LoadStepActive(int ls) => Get(lsActive, ls);
        /// <summary>
        /// Only slots 1..MaxLS can be changed; other indices are ignored.
        /// </summary>
        public void ACI_SetLoadStepActive(int ls, bool active) { if (ls >= 1 && ls <= MaxLS) lsActive[ls] = active; }
        public int ACI_LoadStepColor(int ls) => Get(lsColor, ls);
        /// <summary>
        /// Out of range gives Missing, the same value as an unset bound. k may be 0 to 3.
        /// </summary>
        public float ACI_LSBounding(int ls, int k) => (float)(ls >= 0 && ls <= MaxLS && k >= 0 && k < 4 ? lsBound[ls, k] : Missing);
        public float ACI_LoadStepCylinderHEEffClr(int ls, int c) => (float)(StepClr(ls, c, 0));
        public float ACI_LoadStepCylinderCEEffClr(int ls, int c) => (float)(StepClr(ls, c, 1));
        public float ACI_LoadStepCylinderHEVolumeOpened(int ls, int c) => (float)(Get3(lsOpen, ls, c, 0));
        public float ACI_LoadStepCylinderCEVolumeOpened(int ls, int c) => (float)(Get3(lsOpen, ls, c, 1));
        public void ACI_SetLoadStepCylinderHEVolumeOpened(int ls, int c, double frac) { Set3(lsOpen, ls, c, 0, frac); }
        public void ACI_SetLoadStepCylinderCEVolumeOpened(int ls, int c, double frac) { Set3(lsOpen, ls, c, 1, frac); }
        /// <summary>
        /// end counts from 1 (1 head, 2 crank) and is mapped to the 0-based index. Any other end
        /// value is dropped by Set3's check.
        /// </summary>
        public void ACI_SetLSCylEndEffClr(int ls, int c, double frac, int end) { Set3(lsClrOverride, ls, c, end - 1, frac); }

        /// <summary>
        /// Get3 does not check e; the callers in this class pass only 0 or 1. Set3 checks all three
        /// indices.
        /// </summary>
        static double Get3(double[,,] a, int ls, int c, int e) => ls >= 0 && ls <= MaxLS && c >= 0 && c <= MaxCyl ? a[ls, c, e] : 0;
        static void Set3(double[,,] a, int ls, int c, int e, double v) { if (ls >= 0 && ls <= MaxLS && c >= 0 && c <= MaxCyl && e >= 0 && e < 2) a[ls, c, e] = v; }

        // ---- file information
        public string UnitName => unitName;
        public string ModelFrameName => frameName;
        public int OEMID => oemId;
        public string OEM_ID => oemName;
        public string DateViewerFileCreated => created;
        public string UsersName => createdBy;
        public string GeteRCMVersion => createdWith;
        public string GetUnitNotes => notes;
        public bool ACI_AllowPrint => allowPrint;
        public int UsersLimits => usersLimits;
        public bool FileLocked => fileLocked;
        public string VerifierNote => verifierNote;
        public int ViewerLSApproach => viewerLSApproach;
        public int LSSelectionOnFlow => lsSelectionOnFlow;
        public int Special2StageMode => special2StageMode;
        public int ACI_IgnoreInternalGasRodLoadErrors => ignoreInternalGRL;
        /// <summary>
        /// Info slots count from 1 in the order of the file's Info section, and empty slots return
        /// "".
        /// </summary>
        public string DB_IDName(int i) => Get(infoName, i) ?? "";
        public string DB_Data(int i) => Get(infoData, i) ?? "";

        // ---- site
        public float AtmPress => (float)(atmPress);
        public float Elevation => (float)(elevation);
        public float RelativeHumidity => (float)(relHumidity);
        public float ACI_StationAmbientTempF => (float)(ambientF);
        public double ACI_FrameBasePressAbsForFlow => basePsia;
        public float ACI_FrameBaseTempRForFlow => (float)(baseR);

        // ---- frame
        public float ACI_FrameRatedSpeed => (float)(ratedRPM);
        public float RatedSpeed => (float)(ratedRPM);
        public float ACI_FrameRatedBHP => (float)(ratedHP);
        public float RatedLoad => (float)(ratedHP);
        public double ACI_FrameStroke => stroke;
        public float Stroke => (float)(stroke);
        public double ACI_FrameConnRodLength => conRod;
        public float ConnRodLen => (float)(conRod);
        public float ACI_FrameMechEff => (float)(mechEff);
        /// <summary>
        /// Reports the efficiency as a percent: a fraction of 0.95 becomes 95.
        /// </summary>
        public float MechanicalEfficiency => (float)(mechEff * 100);
        public float ACI_FrameFixedAuxLoad => (float)(fixedAux);
        public float FrameFriction => (float)(friction);
        public float ACI_FrameAuxLoadExponent => (float)(auxExp);
        /// <summary>
        /// The sum of the fixed auxiliary load and frame friction.
        /// </summary>
        public float Auxload => (float)(fixedAux + friction);
        public float ACI_FrameHPAdjustment => (float)(hpAdj);
        public float ACI_FrameFlowAdjustment => (float)(flowAdj);
        public float ACI_FrameMinVE => (float)(minVE);
        public float ACI_FrameMinVEd => (float)(minVEd);
        public float ACI_FrameMaxVE => (float)(maxVE);
        public float ACI_FrameMinDegreesOfReversal => (float)(minRevDeg);
        public float ACI_FrameMinAllowedOppForce => (float)(minOppForce);
        public float ACI_FrameBHPLimitPerThrow => (float)(bhpPerThrow);
        public float ACI_AbsMinRatio => (float)(absMinRatio);
        public float ACI_AbsMaxRatio => (float)(absMaxRatio);
        public float ACI_AbsMinLoadHP => (float)(absMinLoad);

        // ---- driver
        public float DriverMaxBHP => (float)(driverMaxHP);
        public bool ACI_EngineDataInUse => engineInUse;
        public float ACI_EngineDataMaxRPM => (float)(engineMaxRPM);
        public float ACI_EngineDataa0 => (float)(fuelA0);
        public float ACI_EngineDataA1 => (float)(fuelA1);
        public float ACI_EngineDataa2 => (float)(fuelA2);
        /// <summary>
        /// k picks the first (0) or second (1) number of derate row 1 to 21.
        /// </summary>
        public float DriverAmbientDerateData(int k, int row) => (float)(Get(derate, k, row));
        public int ACI_RPMConstraintsInUse => rpmConstrInUse;
        public bool ACI_PTConstraintsInUse => ptConstrInUse;
        public float ACI_AsUsedRPMContraintsSpeed(int i, int k) => (float)(Get(rpmConstrSpeed, i, k));
        public string ACI_AsUsedRPMContraintsLS(int i) => Get(rpmConstrLS, i) ?? "";

        // ---- gas
        public double GetGasInfo(int i) => i == 0 ? gasMethod : 0;
        /// <summary>
        /// 0 before any file is loaded, because the array then holds only row 0.
        /// </summary>
        public int ACI_NumGas => gasAnalysis.Length - 1;
        /// <summary>
        /// n is clamped to the rows that exist. After a load, n = 0 gives the same array as
        /// analysis 1.
        /// </summary>
        public double[] ACI_GasDataGasAnalysis(int n) => gasAnalysis[Math.Max(0, Math.Min(n, gasAnalysis.Length - 1))];

        public string GetGasInfoString
        {
            get
            {
                // Returns "" unless the gas method is 1, 2 or 3 and at least one analysis exists.
                if (gasMethod < 1 || gasMethod > 3 || gasAnalysis.Length < 2) return "";
                var a = gasAnalysis[1];
                var sb = new System.Text.StringBuilder();
                // Only nonzero components of analysis 1 are listed, as "name:value" joined by ';'
                // in invariant-culture format. With a[1] = 85.5 and a[3] = 2, it gives the two
                // entries for components 1 and 3, in that order.
                for (int i = 1; i < a.Length; i++)
                {
                    if (a[i] == 0) continue;
                    if (sb.Length > 0) sb.Append(';');
                    sb.Append(ComponentName(gasMethod, i)).Append(':').Append(a[i].ToString(System.Globalization.CultureInfo.InvariantCulture));
                }
                return sb.ToString();
            }
        }
    }
}
