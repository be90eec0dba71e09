/*
 * Builds maps, tables, the V-line and load-step suggestions by running the kernel's single point
 * many times at varied pressures, speeds, steps and pocket openings. Each scan follows the same
 * order: SaveState or EnterPoint records the conditions, and CalcPoint runs one point into ptBhp,
 * ptFlow and ptErr. The values are copied into the result arrays, and RestoreState puts back the
 * conditions and error words. Runnability compares BHP with the allowed maximum times
 * torqueOverShoot after masking IgnoredBits. The selection methods read the V-line arrays that
 * EvalAllSteps fills.
 */
using System;
using System.Globalization;

namespace eRCM_Kernel
{
    /// <summary>Curves, maps, the per-step V-line and the load-step logic of eRCM Express, all built from single points.</summary>
    public partial class eRCM_KernelControl
    {
        /// <summary>
        /// IgnoredBits chooses between the two masks. BadPoint marks every point that failed, was
        /// skipped or belongs to an inactive step.
        /// </summary>
        internal const ulong StartupErrorMask = 4587570UL, HarmlessBits = 0x400000UL, BadPoint = 0x2000UL;
        /// <summary>
        /// Range scans take 40 intervals, that is 41 grid values.
        /// </summary>
        const int RangeSteps = 40;

        /// <summary>
        /// Maps use x = 0..maxRes. The setter clamps it to 2..150 so it fits the 151 rows of mapBhp
        /// and mapFlow.
        /// </summary>
        int maxRes = 50;
        readonly double[,] mapBhp = new double[151, MaxLS + 1], mapFlow = new double[151, MaxLS + 1];
        /// <summary>
        /// ACI_CalcWholeMap writes rows 2/3 (pressure range), 4/5 (BHP axis) and 6/7 (flow axis)
        /// unless the row is locked.
        /// </summary>
        readonly double[] fullMap = new double[8];
        readonly bool[] fullMapLocked = new bool[8];
        /// <summary>
        /// 76 = 150/2 + 1, the largest thumbnail grid.
        /// </summary>
        readonly double[,,] xyTable = new double[76, 76, 3];
        double quickMaxCap, quickMaxBhp;
        bool allowUnrunables, startupMaskOn;

        // V-line / automation arrays: vBhp/vFlow carry the sentinels, ldArr/flArr the plain values.
        readonly double[] vBhp = new double[MaxLS + 1], vFlow = new double[MaxLS + 1], ldArr = new double[MaxLS + 1], flArr = new double[MaxLS + 1];
        readonly ulong[] vErr = new ulong[MaxLS + 1];

        /// <summary>
        /// nsu and nsd hold −1 when no step qualifies. nsStale forces a recompute on the next read.
        /// </summary>
        int autoBasis = 1, curLS, bestLS, nsu = -1, nsd = -1, safeNeighborhood, lsRpmMode, lsRpmSuggestion, sdOption, sdSuggestion, nCopac;
        double autoIncr, autoMaxChg = 1, autoPs, autoPd, autoRpm, autoAtPs, autoAtPd, autoAtRpm, nsuPct, nsdPct, rpmBlock, fieldPs;
        bool autoSet, nsStale = true;
        /// <summary>
        /// Stay Missing until the matching ACI_Find…Range call finds a runnable value.
        /// </summary>
        double minSpeedLS = Missing, maxSpeedLS = Missing, minPsLS = Missing, maxPsLS = Missing, minPdLS = Missing, maxPdLS = Missing;
        string sdValue = "";
        readonly int[] copacList = new int[MaxCyl + 1];
        readonly double[] savOpen = new double[MaxCyl + 1];

        // Saved operating state and the last single point of a sweep.
        readonly double[] savTs = new double[MaxStg + 1], savInter = new double[MaxStg + 1];
        /// <summary>
        /// Indexed by cylinder, end (0 head, 1 crank) and which of columns 10 and 20 was saved.
        /// </summary>
        readonly double[,,] savEnd = new double[MaxCyl + 1, 2, 2];
        double savPs, savPd, savRpm, ptBhp, ptFlow;
        ulong savErr, savWarn, ptErr;

        void SaveState()
        {
            int n = NumberOfStages;
            // Stage-1 suction and last-stage discharge, the two pressures RestoreState passes back
            // as Ps and Pd.
            savPs = StageInfo(1, 1);
            savPd = StageInfo(n, 2);
            savRpm = ACI_CurrentRPM;
            savErr = ACI_ErrorsFound;
            savWarn = ACI_WarningsFound;
            // Column 3 is put back as suction temperature and column 2 as interstage discharge
            // pressure.
            for (int s = 1; s <= n; s++) { savTs[s] = StageInfo(s, 3); savInter[s] = StageInfo(s, 2); }
            for (int c = 1; c <= NumberOfCylinders; c++)
                for (int e = 0; e < 2; e++) { var a = e == 0 ? he : ce; savEnd[c, e, 0] = a[c, 10]; savEnd[c, e, 1] = a[c, 20]; }
        }

        /// <summary>Puts back the clearances, conditions and error words of SaveState (the results stay those of the last point).</summary>
        void RestoreState()
        {
            // Speed goes back first, then clearances, then unit conditions, stage temperatures and
            // interstage pressures.
            if (ACI_CurrentRPM != savRpm) ACI_ChangeSpeed(savRpm);
            for (int c = 1; c <= NumberOfCylinders; c++)
                for (int e = 0; e < 2; e++) { var a = e == 0 ? he : ce; a[c, 10] = savEnd[c, e, 0]; a[c, 20] = savEnd[c, e, 1]; }
            ACI_ChangeOperatingConditionsTs1Ps1PdN(savTs[1], savPs, savPd);
            for (int s = 2; s <= NumberOfStages; s++) ACI_ChangeSuctTempF(savTs[s], s, false);
            for (int s = 1; s < NumberOfStages; s++) ACI_ChangeDischPressG(savInter[s], s, false);
            // Error words are restored last, so the calls above cannot leave their own bits
            // behind.
            ACI_SetErrorsFound(savErr);
            ACI_SetWarningsFound(savWarn);
        }

        /// <summary>
        /// SaveState, then the point that the load-step logic judges: the automation point while the kernel's conditions are still those
        /// it was given at, else the kernel's current point. The speed is set to it; returns that speed.
        /// </summary>
        double EnterPoint(out double ps, out double pd)
        {
            SaveState();
            // Automation values count only while Ps, Pd and rpm equal exactly what
            // ACI_SetAutomationVariables captured; any drift since then judges the current point
            // instead.
            bool auto = autoSet && savPs == autoAtPs && savPd == autoAtPd && savRpm == autoAtRpm;
            ps = auto ? autoPs : savPs;
            pd = auto ? autoPd : savPd;
            // An automation rpm of zero or less keeps the current speed.
            double r = auto && autoRpm > 0 ? autoRpm : savRpm;
            if (r != savRpm) ACI_ChangeSpeed(r);
            return r;
        }

        /// <summary>One single point in the canonical order (kernel-calc §0.1), at the saved temperatures.</summary>
        void CalcPoint(int ls, double ps, double pd)
        {
            // Clearing first makes ptErr hold only this point's bits.
            ACI_SetErrorsFound(0);
            // The step's clearances go in before the conditions, and its pressures after them, so
            // the point runs with that step's setup at the saved temperatures.
            ACI_ImplementLoadStepClrs(ls);
            ACI_ChangeOperatingConditionsTs1Ps1PdN(savTs[1], ps, pd);
            for (int s = 2; s <= NumberOfStages; s++) ACI_ChangeSuctTempF(savTs[s], s, false);
            ACI_ImplementLoadStepPressures(ls);
            ACI_CalcSinglePoint(ls, false, true);
            ptBhp = ACI_SinglePointUnitBHP;
            ptFlow = ACI_SinglePointUnitFlow;
            ptErr = ACI_ErrorsFound;
        }

        /// <summary>
        /// The negated comparison also catches a NaN BHP.
        /// </summary>
        bool PointFailed => !(ptBhp > -1e9) || double.IsNaN(ptFlow) || (ptErr & BadPoint) != 0;
        ulong IgnoredBits => startupMaskOn ? StartupErrorMask : HarmlessBits;
        /// <summary>
        /// With maxBhp 1000 and torqueOverShoot 1.05, a point up to 1050 BHP passes.
        /// </summary>
        bool PointRunnable(double maxBhp) => !PointFailed && (ptErr & ~IgnoredBits) == 0 && ptBhp <= maxBhp * torqueOverShoot;
        /// <summary>
        /// Same test as PointRunnable, but on the V-line values stored by EvalAllSteps, so no point
        /// is recalculated.
        /// </summary>
        bool StepRunnable(int ls, double maxBhp) => ACI_LoadStepActive(ls) && vBhp[ls] > 0 && (vErr[ls] & ~IgnoredBits) == 0 && vBhp[ls] <= maxBhp * torqueOverShoot;

        /// <summary>
        /// Rounds up to 1, 2, 2.5, 5 or 10 times a power of ten: 1234 gives 2000 and 2035 gives
        /// 2500. Zero, negative and NaN give 1.
        /// </summary>
        static double Nice(double v)
        {
            if (!(v > 0)) return 1;
            double p = Math.Pow(10, Math.Floor(Math.Log10(v))), m = v / p;
            return (m <= 1 ? 1 : m <= 2 ? 2 : m <= 2.5 ? 2.5 : m <= 5 ? 5 : 10) * p;
        }

        // ---------------------------------------------------------------- curves and maps
        public void ACI_SetMaxResolution(int n) { maxRes = Math.Max(2, Math.Min(150, n)); }
        public int ACI_MaxResolution => maxRes;
        public bool ACI_AllowUnrunables => allowUnrunables;
        public void ACI_SetAllowUnrunables(bool allow) { allowUnrunables = allow; }

        public double ACI_FullMap(int row, int col) => row >= 0 && row < 8 ? fullMap[row] : 0;

        /// <summary>col 0 sets and locks an axis limit until col -999 releases it.</summary>
        public void ACI_SetFullMap(int row, int col, double v)
        {
            if (row < 0 || row > 7) return;
            // Any col other than −999 sets and locks the row; −999 only unlocks it and keeps the
            // value.
            fullMapLocked[row] = col != -999;
            if (col != -999) fullMap[row] = v;
        }

        /// <summary>
        /// Computed limits go in only where the caller has not locked the axis.
        /// </summary>
        void SetAxis(int row, double v) { if (!fullMapLocked[row]) fullMap[row] = v; }

        static bool InMap(int x, int ls) => x >= 0 && x <= 150 && ls >= 0 && ls <= MaxLS;
        public double ACI_FullMapYBHP(int x, int ls) => InMap(x, ls) ? mapBhp[x, ls] : Missing;
        public double ACI_FullMapYFlow(int x, int ls) => InMap(x, ls) ? mapFlow[x, ls] : Missing;
        public void ACI_SetFullMapYBHP(int x, int ls, double v) { if (InMap(x, ls)) mapBhp[x, ls] = v; }
        public void ACI_SetFullMapYFlow(int x, int ls, double v) { if (InMap(x, ls)) mapFlow[x, ls] = v; }

        /// <summary>BHP and flow of every active step across the Ps (true) or Pd range; a failed point is -2e9 (unless unrunnable points are allowed and it has a BHP), a point with limit errors has its flow negated.</summary>
        public void ACI_CalcWholeMap(bool sweepSuction)
        {
            SaveState();
            // RangeInfo columns 1/2 are the Ps range and 3/4 the Pd range.
            double lo = RangeInfo(1, sweepSuction ? 1 : 3), hi = RangeInfo(1, sweepSuction ? 2 : 4);
            // Points above twice the frame maximum stay in the map but do not stretch the axes; a
            // cut of 0 or less disables this.
            double maxB = 0, maxF = 0, cut = 2 * ACI_FrameMaxAllowedBHP;
            for (int ls = 1; ls <= NumberOfLoadSteps; ls++)
                for (int x = 0; x <= maxRes; x++)
                {
                    if (!ACI_LoadStepActive(ls)) { mapBhp[x, ls] = mapFlow[x, ls] = Missing; continue; }
                    // Range 100..300 with maxRes 50 gives steps of 4.
                    double p = lo + x * (hi - lo) / maxRes;
                    CalcPoint(ls, sweepSuction ? p : savPs, sweepSuction ? savPd : p);
                    // A failed point is still plotted when unrunnables are allowed and both its
                    // BHP and flow are numbers.
                    if (PointFailed && !(allowUnrunables && ptBhp > -1e9 && !double.IsNaN(ptFlow))) { mapBhp[x, ls] = mapFlow[x, ls] = Missing; continue; }
                    mapBhp[x, ls] = ptBhp;
                    // A negative flow flags error bits beyond the harmless ones while keeping the
                    // magnitude.
                    mapFlow[x, ls] = (ptErr & ~HarmlessBits) != 0 ? -Math.Abs(ptFlow) : ptFlow;
                    if (cut <= 0 || ptBhp <= cut) { maxB = Math.Max(maxB, ptBhp); maxF = Math.Max(maxF, Math.Abs(ptFlow)); }
                }
            SetAxis(2, lo); SetAxis(3, hi);
            // Axes run from 0 to the rounded 110% of the maximum: 1850 BHP gives Nice(2035) =
            // 2500.
            SetAxis(4, 0); SetAxis(5, Nice(maxB * 1.1));
            SetAxis(6, 0); SetAxis(7, Nice(maxF * 1.1));
            RestoreState();
        }

        /// <summary>Ps x Pd table of one step on a (MaxRes/2+1)² grid: layer 0 BHP, 1 flow, 2 error bits.</summary>
        public void ACI_CalcThumbNails(int ls)
        {
            if (ls < 1) ls = 1;
            SaveState();
            // maxRes 50 gives 26 points a side, and maxRes 150 gives 76, the array size.
            int h = maxRes / 2;
            double ps0 = RangeInfo(1, 1), ps1 = RangeInfo(1, 2), pd0 = RangeInfo(1, 3), pd1 = RangeInfo(1, 4);
            quickMaxBhp = quickMaxCap = 0;
            for (int i = 0; i <= h; i++)
                for (int j = 0; j <= h; j++)
                {
                    double ps = ps0 + i * 2 * (ps1 - ps0) / maxRes, pd = pd0 + j * 2 * (pd1 - pd0) / maxRes;
                    // Points with Ps ≥ Pd are not calculated and count as failed through BadPoint.
                    if (ps >= pd) { ptBhp = Missing; ptErr = BadPoint; }
                    else CalcPoint(ls, ps, pd);
                    if (PointFailed)
                    {
                        xyTable[i, j, 0] = xyTable[i, j, 1] = Missing;
                        // Layer 2 keeps the error bits as a double.
                        xyTable[i, j, 2] = ptErr | BadPoint;
                        continue;
                    }
                    xyTable[i, j, 0] = ptBhp;
                    xyTable[i, j, 1] = ptFlow;
                    xyTable[i, j, 2] = ptErr;
                    // The quick maxima cover successful points only.
                    quickMaxBhp = Math.Max(quickMaxBhp, ptBhp);
                    quickMaxCap = Math.Max(quickMaxCap, ptFlow);
                }
            RestoreState();
        }

        public double ACI_XYTable(int i, int j, int layer) => i >= 0 && j >= 0 && i < 76 && j < 76 && layer >= 0 && layer < 3 ? xyTable[i, j, layer] : Missing;
        public double ACI_QuickMaxCAP => quickMaxCap;
        public double ACI_QuickMaxBHP => quickMaxBhp;

        // ---------------------------------------------------------------- V-line: every step at one point
        void EvalAllSteps(double ps, double pd)
        {
            for (int ls = 1; ls <= NumberOfLoadSteps; ls++)
            {
                // Plain arrays reset to 0, so inactive and failed steps read 0 there while vBhp
                // and vFlow hold Missing.
                ldArr[ls] = flArr[ls] = 0;
                if (!ACI_LoadStepActive(ls)) { vBhp[ls] = vFlow[ls] = Missing; vErr[ls] = BadPoint; continue; }
                CalcPoint(ls, ps, pd);
                if (PointFailed) { vBhp[ls] = vFlow[ls] = Missing; vErr[ls] = ptErr | BadPoint; continue; }
                ldArr[ls] = vBhp[ls] = ptBhp;
                flArr[ls] = ptFlow;
                vFlow[ls] = (ptErr & ~HarmlessBits) != 0 ? -Math.Abs(ptFlow) : ptFlow;
                vErr[ls] = ptErr;
            }
        }

        public void ACI_CalcAllLoadSteps()
        {
            SaveState();
            EvalAllSteps(savPs, savPd);
            RestoreState();
        }

        static bool InLS(int ls) => ls >= 0 && ls <= MaxLS;
        public double ACI_OneVLineYBHP(int ls) => InLS(ls) ? vBhp[ls] : Missing;
        public double ACI_OneVLineYFlow(int ls) => InLS(ls) ? vFlow[ls] : Missing;
        public ulong ACI_OneVLineYErrors(int ls) => InLS(ls) ? vErr[ls] : BadPoint;
        public void ACI_SetOneVLineYErrors(int ls, ulong e) { if (InLS(ls)) vErr[ls] = e; }
        public double LoadArray(int ls) => InLS(ls) ? ldArr[ls] : 0;
        public double FlowArray(int ls) => InLS(ls) ? flArr[ls] : 0;
        public ulong ErrorArray64(int ls) => InLS(ls) ? vErr[ls] : 0;

        // ---------------------------------------------------------------- load-step selection
        /// <summary>Mode 1 best (highest) load, 2 best flow, 3 lowest load per flow, among the runnable steps at the judged point (EnterPoint); -1 when none.</summary>
        public int FindOptimalLoadStep(int mode, double reserved1, int reserved2)
        {
            // EnterPoint may change the speed. RestoreState then puts back the conditions, but the
            // V-line arrays keep this scan's values for scoring.
            double r = EnterPoint(out double ps, out double pd);
            EvalAllSteps(ps, pd);
            RestoreState();
            // Speed unchanged uses the frame maximum; otherwise the maximum at the judged speed.
            double maxB = r == savRpm ? ACI_FrameMaxAllowedBHP : ACI_FindMaxAllowedBHP(r), bestV = 0;
            int best = -1;
            for (int ls = 1; ls <= NumberOfLoadSteps; ls++)
            {
                // Mode 3 needs a positive flow for the division below.
                if (!StepRunnable(ls, maxB) || (mode == 3 && !(flArr[ls] > 0))) continue;
                // Mode 3 maximises −load/flow. Steps at 500/100 (−5) and 600/150 (−4) pick the
                // second.
                double v = mode == 1 ? ldArr[ls] : mode == 2 ? flArr[ls] : -ldArr[ls] / flArr[ls];
                // Strict comparison keeps the lowest index on ties.
                if (best < 0 || v > bestV) { best = ls; bestV = v; }
            }
            return best;
        }

        /// <summary>At (Ps, Pd): the step with the lowest BHP (even curve tab) or flow (odd tab) among those that give a usable point, runnable or not (the viewer's fallback when no step is optimal); -1 when none.</summary>
        public int ACI_FindSafestLoadStep(int curveTab, double ps, double pd)
        {
            SaveState();
            EvalAllSteps(ps, pd);
            RestoreState();
            double bestV = 0;
            int best = -1;
            for (int ls = 1; ls <= NumberOfLoadSteps; ls++)
            {
                // vBhp > 0 drops inactive and failed steps, which hold Missing.
                if (!ACI_LoadStepActive(ls) || !(vBhp[ls] > 0)) continue;
                // The lowest value wins, and the strict < keeps the lower index on ties.
                double v = curveTab % 2 == 0 ? ldArr[ls] : flArr[ls];
                if (best < 0 || v < bestV) { best = ls; bestV = v; }
            }
            return best;
        }

        public int BestLoadStep { get => bestLS; set => bestLS = value; }

        /// <summary>Setting the current step makes the next steps up/down stale; they are recomputed when read.</summary>
        public int CurrentLoadStep { get => curLS; set { curLS = value; nsStale = true; } }

        public void ACI_SetAutomationVariables(int basis, double incrFrac, double maxChgFrac, double psG, double pdG, double rpmA)
        {
            autoBasis = basis; autoIncr = incrFrac; autoMaxChg = maxChgFrac;
            autoPs = psG; autoPd = pdG; autoRpm = rpmA; autoSet = true;
            // Captures the point these values belong to; EnterPoint compares against it.
            autoAtPs = StageInfo(1, 1); autoAtPd = StageInfo(NumberOfStages, 2); autoAtRpm = ACI_CurrentRPM;
        }

        public void SetEnableNextStepSafeNeighborhood(int level) { safeNeighborhood = level; }
        public void SetApplyeRCMExpressStartupErrorMask(bool on) { startupMaskOn = on; }

        /// <summary>
        /// Level 1 checks four neighbours, Ps and Pd each ±2% with a floor of 1. Level 2 also
        /// checks speed ±2% and stage-1 suction temperature ±5 F. Ps 50 gives ±1 and Ps 500 gives
        /// ±10.
        /// </summary>
        bool SafeAround(int ls, double ps, double pd, double r)
        {
            if (safeNeighborhood <= 0) return true;
            double dps = Math.Max(1, 0.02 * Math.Abs(ps)), dpd = Math.Max(1, 0.02 * Math.Abs(pd)), maxB = ACI_FindMaxAllowedBHP(r);
            for (int k = 0; k < 4; k++)
            {
                CalcPoint(ls, ps + (k == 0 ? dps : k == 1 ? -dps : 0), pd + (k == 2 ? dpd : k == 3 ? -dpd : 0));
                if (!PointRunnable(maxB)) return false;
            }
            if (safeNeighborhood < 2) return true;
            bool ok = true;
            for (int k = 0; k < 4 && ok; k++)
            {
                double rr = k == 0 ? r * 1.02 : k == 1 ? r * 0.98 : r, t1 = savTs[1];
                // CalcPoint reads savTs, so the temperature is shifted there and put back after
                // each check.
                if (k >= 2) savTs[1] = t1 + (k == 2 ? 5 : -5);
                ACI_ChangeSpeed(rr);
                CalcPoint(ls, ps, pd);
                ok = PointRunnable(ACI_FindMaxAllowedBHP(rr));
                savTs[1] = t1;
            }
            // Leaves the speed at r for the caller. Clearances and pressures are undone by the
            // caller's RestoreState.
            ACI_ChangeSpeed(r);
            return ok;
        }

        /// <summary>
        /// Next step up (more load/flow) and down from step ls at the judged point (EnterPoint): sequence bases (3, 13, 21) take the nearest
        /// runnable index; the others the smallest runnable change between the increment and the maximum change.
        /// </summary>
        public void NSUandNSD(int ls)
        {
            // Marked fresh first, so the getters use these results even when no step qualifies.
            nsStale = false;
            nsu = nsd = -1; nsuPct = nsdPct = 0;
            double r = EnterPoint(out double ps, out double pd);
            EvalAllSteps(ps, pd);
            if (ls >= 1 && ls <= NumberOfLoadSteps)
            {
                double maxB = ACI_FindMaxAllowedBHP(r);
                bool seq = autoBasis == 3 || autoBasis == 13 || autoBasis == 21;
                // Bases 11 to 13 and −1 compare BHP; all others compare flow.
                double[] X = (autoBasis >= 11 && autoBasis <= 13) || autoBasis == -1 ? ldArr : flArr;
                double xc = X[ls];
                for (int j = 1; j <= NumberOfLoadSteps; j++)
                {
                    if (j == ls || !StepRunnable(j, maxB)) continue;
                    if (seq)
                    {
                        // Sequence bases: nsu becomes the highest runnable index below ls, nsd the
                        // lowest above it. With ls 5 and runnable 2, 3, 7, 9 they are 3 and 7.
                        if (j < ls && j > nsu && SafeAround(j, ps, pd, r)) nsu = j;
                        if (j > ls && nsd < 0 && SafeAround(j, ps, pd, r)) nsd = j;
                        continue;
                    }
                    if (!(xc > 0)) continue;
                    double d = (X[j] - xc) / xc, a = Math.Abs(d);
                    // The relative change must lie within [autoIncr, autoMaxChg]. With xc 1000,
                    // 0.05 and 0.2, 1100 is kept, while 1020 and 1300 are not.
                    if (a < autoIncr - 1e-9 || a > autoMaxChg + 1e-9) continue;
                    // The smallest qualifying rise wins. SafeAround runs last because it
                    // calculates extra points.
                    if (d > 0 && (nsu < 0 || X[j] < X[nsu]) && SafeAround(j, ps, pd, r)) nsu = j;
                    if (d < 0 && (nsd < 0 || X[j] > X[nsd]) && SafeAround(j, ps, pd, r)) nsd = j;
                }
                // 1100 against 1000 gives +10.
                if (nsu > 0 && xc != 0) nsuPct = 100 * (X[nsu] - xc) / xc;
                if (nsd > 0 && xc != 0) nsdPct = 100 * (X[nsd] - xc) / xc;
            }
            RestoreState();
        }

        /// <summary>
        /// Lazy: a stale cache is recomputed for the current step on read.
        /// </summary>
        public int NextLoadStepUp { get { if (nsStale) NSUandNSD(curLS); return nsu; } }
        public int NextLoadStepDown { get { if (nsStale) NSUandNSD(curLS); return nsd; } }
        public double NextLSUpPercentChange => nsuPct;
        public double NextLSDownPercentChange => nsdPct;

        // ---------------------------------------------------------------- operating ranges of the current step
        /// <summary>Lowest and highest runnable value of speed (0), Ps (1) or Pd (2) across its range; -2e9 when none.</summary>
        void ScanRange(int which, out double lo, out double hi)
        {
            lo = hi = Missing;
            int ls = Math.Max(1, curLS);
            double r = EnterPoint(out double ps, out double pd);
            // (which + 2) % 3 maps speed to RangeInfo columns 5/6, Ps to 1/2 and Pd to 3/4.
            double a = RangeInfo(1, 1 + 2 * ((which + 2) % 3)), b = RangeInfo(1, 2 + 2 * ((which + 2) % 3));
            double maxB = ACI_FindMaxAllowedBHP(r);
            for (int k = 0; k <= RangeSteps; k++)
            {
                double x = a + k * (b - a) / RangeSteps;
                // A speed scan also rescales the allowed BHP to each speed.
                if (which == 0) { ACI_ChangeSpeed(x); maxB = ACI_FindMaxAllowedBHP(x); }
                CalcPoint(ls, which == 1 ? x : ps, which == 2 ? x : pd);
                if (!PointRunnable(maxB)) continue;
                // lo and hi are the first and last runnable grid values; the values between them
                // are not each checked to be runnable.
                if (lo == Missing) lo = x;
                hi = x;
            }
            RestoreState();
        }

        public void ACI_FindSpeedRange() { ScanRange(0, out minSpeedLS, out maxSpeedLS); }
        public void ACI_FindPsRange() { ScanRange(1, out minPsLS, out maxPsLS); }
        public void ACI_FindPdRange() { ScanRange(2, out minPdLS, out maxPdLS); }
        public double MinSpeedCurrentLS => minSpeedLS;
        public double MaxSpeedCurrentLS => maxSpeedLS;
        public double MinSuctPressureCurrentLS => minPsLS;
        public double MaxSuctPressureCurrentLS => maxPsLS;
        public double MinDischPressureCurrentLS => minPdLS;
        public double MaxDischPressureCurrentLS => maxPdLS;

        // ---------------------------------------------------------------- load step versus speed
        public void SetLoadUnloadModeforLSvsRPM(int mode) { lsRpmMode = mode; }
        public void SetRPMBlockSizeforLSvsRPM(double rpmBlk) { rpmBlock = rpmBlk; }
        public int GetLSVsSpeedSuggestion => lsRpmSuggestion;

        /// <summary>0 none, 1 NSU, 2 NSD, 3 raise rpm, 4 lower rpm: the smallest feasible change in the direction of the mode (1/2 power up/down, 3/4 flow up/down).</summary>
        public void FindLSVsSpeedSuggestion()
        {
            lsRpmSuggestion = 0;
            // Modes 1 and 2 are power up and down, 3 and 4 flow up and down. Any other mode, or a
            // current step out of range, gives 0.
            if (lsRpmMode < 1 || lsRpmMode > 4 || curLS < 1 || curLS > NumberOfLoadSteps) return;
            if (nsStale) NSUandNSD(curLS);
            bool power = lsRpmMode <= 2, up = lsRpmMode % 2 == 1;
            double[] X = power ? ldArr : flArr;
            double xc = X[curLS], best = double.MaxValue;
            int step = up ? nsu : nsd;
            // The step's distance from the current value is the bar a speed change must beat.
            if (step > 0) { best = Math.Abs(X[step] - xc); lsRpmSuggestion = up ? 1 : 2; }
            if (!(rpmBlock > 0)) return;
            // One rpm block up or down from the judged speed, kept only inside the RangeInfo 5/6
            // speed range.
            double r = EnterPoint(out double ps, out double pd) + (up ? rpmBlock : -rpmBlock);
            if (r >= RangeInfo(1, 5) && r <= RangeInfo(1, 6))
            {
                ACI_ChangeSpeed(r);
                CalcPoint(curLS, ps, pd);
                double xv = power ? ptBhp : ptFlow;
                // Speed wins only when runnable, in the mode's direction and strictly closer. With
                // xc 1000 and NSU at 1150, a speed point at 1080 gives 3.
                if (PointRunnable(ACI_FindMaxAllowedBHP(r)) && (up ? xv > xc : xv < xc) && Math.Abs(xv - xc) < best) lsRpmSuggestion = up ? 3 : 4;
            }
            RestoreState();
        }

        // ---------------------------------------------------------------- shutdown avoidance
        public void FieldPs_psiG(double ps) { fieldPs = ps; }
        public void ShutDownAvoidanceOptions(double opt) { sdOption = (int)opt; }
        public int ShutDownActionSuggestion => sdSuggestion;
        public string ShutDownActionValue => sdValue;

        /// <summary>
        /// Options are bits: 1 load step, 2 speed, 4 suction pressure. 0 runnable, 100 only overloaded; otherwise 3 next step,
        /// 5 transitory step, 1 reduce speed, 4 change speed, 2 Ps towards the field Ps, 7 recycle (raise Ps), 1000 shutdown.
        /// </summary>
        public void ShutDownAvoidanceCalcs()
        {
            sdSuggestion = 0; sdValue = "";
            int ls = Math.Max(1, curLS);
            double r = EnterPoint(out double ps, out double pd);
            double maxB = ACI_FindMaxAllowedBHP(r);
            CalcPoint(ls, ps, pd);
            if (PointRunnable(maxB)) { RestoreState(); return; }
            // No errors but not runnable means only the BHP limit is exceeded.
            if (!PointFailed && (ptErr & ~IgnoredBits) == 0) { sdSuggestion = 100; RestoreState(); return; }
            sdSuggestion = 1000;
            // Tries steps ls+1, ls−1, ls+2, ls−2, … For ls 4 that is 5, 3, 6, 2. Neighbours give 3
            // and farther steps 5.
            if ((sdOption & 1) != 0)
                for (int d = 1; d < NumberOfLoadSteps && sdSuggestion == 1000; d++)
                    for (int sgn = 1; sgn >= -1 && sdSuggestion == 1000; sgn -= 2)
                    {
                        int j = ls + sgn * d;
                        if (j < 1 || j > NumberOfLoadSteps || !ACI_LoadStepActive(j)) continue;
                        CalcPoint(j, ps, pd);
                        if (PointRunnable(maxB)) { sdSuggestion = d == 1 ? 3 : 5; sdValue = j.ToString(CultureInfo.InvariantCulture); }
                    }
            // Forty points down towards the minimum speed, then forty up towards the maximum. With
            // r 1000 and minimum 800 the first is 995.
            if ((sdOption & 2) != 0 && sdSuggestion == 1000)
                for (int k = 1; k <= 2 * RangeSteps && sdSuggestion == 1000; k++)
                {
                    bool down = k <= RangeSteps;
                    double rr = down ? r - k * (r - RangeInfo(1, 5)) / RangeSteps : r + (k - RangeSteps) * (RangeInfo(1, 6) - r) / RangeSteps;
                    ACI_ChangeSpeed(rr);
                    CalcPoint(ls, ps, pd);
                    if (PointRunnable(ACI_FindMaxAllowedBHP(rr))) { sdSuggestion = down ? 1 : 4; sdValue = rr.ToString("0", CultureInfo.InvariantCulture); }
                }
            if ((sdOption & 4) != 0 && sdSuggestion == 1000)
            {
                // Resets the speed left by the speed search.
                ACI_ChangeSpeed(r);
                // Moves towards the field Ps when one is set and differs; otherwise towards the
                // top of the Ps range.
                bool toField = fieldPs > 0 && fieldPs != ps;
                double target = toField ? fieldPs : RangeInfo(1, 2);
                for (int k = 1; k <= RangeSteps && sdSuggestion == 1000; k++)
                {
                    double p = ps + k * (target - ps) / RangeSteps;
                    CalcPoint(ls, p, pd);
                    if (PointRunnable(maxB)) { sdSuggestion = toField ? 2 : 7; sdValue = p.ToString("0.0", CultureInfo.InvariantCulture); }
                }
            }
            RestoreState();
        }

        // ---------------------------------------------------------------- variable-volume clearance pockets
        public void ACI_FindCylindersWithCOPAC()
        {
            nCopac = 0;
            for (int c = 1; c <= NumberOfCylinders; c++)
                if (HECylinderInfo(c, 157) == 0 && VVPpresent(c)) copacList[++nCopac] = c;
        }

        public int ACI_MaxCOPACs => nCopac;
        public int ACI_QuickCOPACList(int k) => k >= 1 && k <= nCopac ? copacList[k] : 0;

        /// <summary>Pocket opening (0..1, the same on every VVCP) at which step ls reaches maxBhp; 0 when none is needed.</summary>
        public double ACI_FindCOPACClr(int ls, double maxBhp)
        {
            if (nCopac == 0) ACI_FindCylindersWithCOPAC();
            if (nCopac == 0 || ls < 1) return 0;
            SaveState();
            for (int k = 1; k <= nCopac; k++) savOpen[k] = ACI_VVPPercentOpen(copacList[k]);
            double lo = 0, hi = 1, result;
            // Brackets first: fully closed within the limit gives 0, and still over at fully open
            // gives 1.
            if (CopacBhp(ls, 0) <= maxBhp) result = 0;
            else if (CopacBhp(ls, 1) > maxBhp) result = 1;
            else
            {
                // Thirty halvings narrow the interval to about 9.3e-10.
                for (int it = 0; it < 30; it++)
                {
                    double m = 0.5 * (lo + hi);
                    // Over the limit moves the lower bound up, so hi stays the smallest tested
                    // opening within the limit.
                    if (CopacBhp(ls, m) > maxBhp) lo = m; else hi = m;
                }
                result = hi;
            }
            // Pocket openings are put back before RestoreState, which does not save them.
            for (int k = 1; k <= nCopac; k++) ACI_SetVVPPercentOpen(copacList[k], savOpen[k]);
            RestoreState();
            return result;
        }

        double CopacBhp(int ls, double open)
        {
            for (int k = 1; k <= nCopac; k++) ACI_SetVVPPercentOpen(copacList[k], open);
            // Runs at the saved Ps and Pd with every listed pocket set to the same opening.
            CalcPoint(ls, savPs, savPd);
            return PointFailed ? Missing : ptBhp;
        }
    }
}
