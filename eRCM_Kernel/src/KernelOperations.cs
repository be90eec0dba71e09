using System;

namespace eRCM_Kernel
{
    /// <summary>Offline safe pressures, live pressures, crank-angle data (PV cards, rod loads), second-prefix twins and wet-gas helpers.</summary>
    public partial class eRCM_KernelControl
    {
        // ---------------------------------------------------------------- offline safe pressures
        bool allowOffline;
        readonly double[] offSafe = new double[8];

        public void SetAllowOfflineSafetyCalcs(int allow) { allowOffline = allow != 0; }

        /// <summary>
        /// Two rectangles around the judged point (EnterPoint; current step) in which every grid point is runnable:
        /// area 1 grows Ps at the current Pd and then Pd across that Ps span; area 2 grows Pd first.
        /// </summary>
        public void FindOfflineSafePressureLimits()
        {
            Array.Clear(offSafe, 0, 8);
            if (!allowOffline || NumberOfStages < 1) return;
            double r = EnterPoint(out double ps, out double pd);
            int ls = Math.Max(1, curLS);
            double maxB = r == savRpm ? ACI_FrameMaxAllowedBHP : ACI_FindMaxAllowedBHP(r);
            double psLo = RangeInfo(1, 1), psHi = RangeInfo(1, 2), pdLo = RangeInfo(1, 3), pdHi = RangeInfo(1, 4);
            double dps = (psHi - psLo) / RangeSteps, dpd = (pdHi - pdLo) / RangeSteps;
            if (Cross(ls, true, ps, pd, pd, dpd, maxB))
            {
                Grow(ls, true, ps, dps, psLo, psHi, pd, pd, dpd, maxB, out offSafe[0], out offSafe[1]);
                Grow(ls, false, pd, dpd, pdLo, pdHi, offSafe[0], offSafe[1], dps, maxB, out offSafe[2], out offSafe[3]);
                Grow(ls, false, pd, dpd, pdLo, pdHi, ps, ps, dps, maxB, out offSafe[6], out offSafe[7]);
                Grow(ls, true, ps, dps, psLo, psHi, offSafe[6], offSafe[7], dpd, maxB, out offSafe[4], out offSafe[5]);
            }
            RestoreState();
        }

        void Grow(int ls, bool growPs, double x0, double d, double lo, double hi, double oA, double oB, double od, double maxB, out double a, out double b)
        {
            a = b = x0;
            if (!(d > 0)) return;
            while (a - d >= lo - 1e-9 && Cross(ls, growPs, a - d, oA, oB, od, maxB)) a -= d;
            while (b + d <= hi + 1e-9 && Cross(ls, growPs, b + d, oA, oB, od, maxB)) b += d;
        }

        /// <summary>Runnable with the grown pressure at x and the other one at every grid value of [oA, oB].</summary>
        bool Cross(int ls, bool growPs, double x, double oA, double oB, double od, double maxB)
        {
            for (double o = oA; ; o = Math.Min(oB, o + od))
            {
                double ps = growPs ? x : o, pd = growPs ? o : x;
                if (ps >= pd) return false;
                CalcPoint(ls, ps, pd);
                if (!PointRunnable(maxB)) return false;
                if (o >= oB || !(od > 0)) return true;
            }
        }

        public double OfflineMinSafePs1 => offSafe[0];
        public double OfflineMaxSafePs1 => offSafe[1];
        public double OfflineMinSafePd1 => offSafe[2];
        public double OfflineMaxSafePd1 => offSafe[3];
        public double OfflineMinSafePs2 => offSafe[4];
        public double OfflineMaxSafePs2 => offSafe[5];
        public double OfflineMinSafePd2 => offSafe[6];
        public double OfflineMaxSafePd2 => offSafe[7];

        // ---------------------------------------------------------------- live pressures
        int forceLive, liveUsed, liveLS;
        readonly double[] liveSuct = new double[MaxStg + 1], liveDisch = new double[MaxStg + 1];

        public void SetForceLivePressures(int force) { forceLive = force; }
        public void SetLiveStageSuctPress(int stage, double psig) { if (stage >= 1 && stage <= MaxStg) liveSuct[stage] = psig; }
        public void SetLiveStageDischPress(int stage, double psig) { if (stage >= 1 && stage <= MaxStg) liveDisch[stage] = psig; }
        public int GetLivePressuresBeingUsed => liveUsed;
        public int GetLivePressuresApparentLS => liveLS;

        /// <summary>
        /// Uses the measured interstage pressures when forced or plausible (each stage ratio within the absolute limits).
        /// The apparent step is the active step whose balanced interstage pressures are nearest the live ones (least squares in
        /// ln P); the single point is then left calculated at that step with the live pressures imposed.
        /// </summary>
        public void ProcessLivePressures()
        {
            int n = NumberOfStages;
            liveUsed = liveLS = 0;
            if (n < 1) return;
            SaveState();
            double ps = liveSuct[1], pd = liveDisch[n], prev = ps + atmPress;
            bool plausible = true;
            for (int s = 1; s <= n; s++)
            {
                double p = liveDisch[s] + atmPress, r = prev > 0 ? p / prev : 0;
                if (!(r >= absMinRatio && r <= absMaxRatio)) plausible = false;
                prev = p - (s < n ? coolerDrop[s] : 0);
            }
            if (forceLive != 0 || plausible) liveUsed = 1;
            int ls = Math.Max(1, curLS);
            if (liveUsed == 1 && n > 1)
            {
                double best = double.MaxValue;
                for (int j = 1; j <= NumberOfLoadSteps; j++)
                {
                    if (!ACI_LoadStepActive(j)) continue;
                    CalcPoint(j, ps, pd);
                    if (PointFailed) continue;
                    double e = 0;
                    for (int s = 1; s < n; s++)
                    {
                        double d = Math.Log(Math.Max(0.1, StageInfo(s, 2) + atmPress) / Math.Max(0.1, liveDisch[s] + atmPress));
                        e += d * d;
                    }
                    if (e < best) { best = e; liveLS = j; }
                }
                if (liveLS > 0) ls = liveLS;
            }
            ACI_SetErrorsFound(0);
            ACI_ImplementLoadStepClrs(ls);
            skipBalance = liveUsed == 1;
            ACI_ChangeOperatingConditionsTs1Ps1PdN(savTs[1], ps, pd);
            for (int s = 2; s <= n; s++) ACI_ChangeSuctTempF(savTs[s], s, false);
            if (liveUsed == 1) for (int s = 1; s < n; s++) ACI_ChangeDischPressG(liveDisch[s], s, false);
            else ACI_ImplementLoadStepPressures(ls);
            ACI_CalcSinglePoint(ls, true, true);
            skipBalance = false;
        }

        // ---------------------------------------------------------------- crank-angle data
        int cylToGraph = -1, nrlRes = 5, pinRevDeg = 5;
        double crankOffset;

        public void ACI_SetCylinderToGraph(int cyl) { cylToGraph = cyl; }
        public int ACI_CylinderToGraph => cylToGraph;

        /// <summary>Graphs the throw's head-end cylinder (-1 turns it off); its cards give the throw's loads at each degree.</summary>
        public void ACI_SetThrowToGraph(int thrw) { cylToGraph = thrw >= 1 && thrw <= NumberOfThrows ? (ThrowInfo(thrw, 128) >= 1 ? (int)ThrowInfo(thrw, 128) : thrw) : -1; }

        public void ACI_SetNRL_Resolution(int deg) { nrlRes = Math.Max(1, deg); }
        public int ACI_NRL_Resolution => nrlRes;
        /// <summary>The user's crank-angle step for rod-load and pin-reversal data, restored as the NRL resolution after 1-degree plots.</summary>
        public void ACI_SetPinRevUserDegree(int deg) { pinRevDeg = Math.Max(1, deg); }
        public int ACI_PinRevUserDegree => pinRevDeg;
        public void ACI_SetCrankAngleOffset(double deg) { crankOffset = deg; }
        public double ACI_CrankAngleOffset => crankOffset;

        // The cards are computed from the last single point whenever they are read, so there is nothing to redo.
        public void ACI_SetNeedToRedoArrays(bool redo) { }
        public void ACI_SetThrowsRedoInertiaArrays(int thrw, bool redo) { }

        /// <summary>Head- and crank-end pressures (psiG) of the graphed cylinder at a crank angle, from the single point's ideal cards.</summary>
        public void RetrievePVData(int angleDeg, ref float pHE, ref float pCE)
        {
            int c = cylToGraph;
            if (c < 1 || c > NumberOfCylinders) { pHE = pCE = 0; return; }
            double deg = ((angleDeg + crankOffset) % 360 + 360) % 360, th = deg * Math.PI / 180, sn = Math.Sin(th);
            double R = stroke > 0 ? conRod / stroke : 0;
            double x = R > 0.5 ? 0.5 + R - 0.5 * Math.Cos(th) - Math.Sqrt(R * R - 0.25 * sn * sn) : 0.5 - 0.5 * Math.Cos(th);
            pHE = (float)(CardP(EndState(c, 0), x, (int)deg, true) - atmPress);
            pCE = (float)(CardP(EndState(c, 1), x, (int)deg, false) - atmPress);
        }
        // ---------------------------------------------------------------- user point mode and ranges (the second-prefix twins)
        /// <summary>Manual stage data (InterstageInputsForm): the single point takes the stage pressures as given and the set k.</summary>
        public void ACI_SetInUserPointMode(bool on) { userPointMode = on; }
        public void ACI_SetStageDataKValue(int stage, double k) { SetUserK(stage, k); }
        public void ACI_SetStageDataInverseK(int stage, double invK) { if (invK > 0) SetUserK(stage, 1 / invK); }
        public void ACI_SetStageDataOneMinusInvK(int stage, double v) { if (v < 1) SetUserK(stage, 1 / (1 - v)); }
        void SetUserK(int s, double k) { if (s >= 1 && s <= MaxStg && k > 1) { stg[s, 7] = k; stg[s, 118] = 1 / k; } }

        /// <summary>Manual Zs, Zd and Td of a stage, kept for the single point in user point mode.</summary>
        internal readonly double[] userZs = new double[MaxStg + 1], userZd = new double[MaxStg + 1], userTdR = new double[MaxStg + 1];
        public void ACI_SetStageDataZs(int stage, double z) { if (stage >= 1 && stage <= MaxStg) userZs[stage] = z; }
        public void ACI_SetStageDataZd(int stage, double z) { if (stage >= 1 && stage <= MaxStg) userZd[stage] = z; }
        public void ACI_SetStageDataDischTempF(int stage, double degF) { ACI_SetStageDataDischTempR(stage, degF + 459.67); }
        public void ACI_SetStageDataDischTempR(int stage, double degR) { if (stage >= 1 && stage <= MaxStg) userTdR[stage] = degR; }

        public void ACI_SetRangesSuctPressG(int k, double psig) { if (k == 1 || k == 2) rng[1, k] = psig; }
        public void ACI_SetRangesSpeed(int k, double speed) { if (k == 1 || k == 2) rng[1, k + 4] = speed; }

        // ---------------------------------------------------------------- wet gas (method 7; amount i is component i+1 of the method-1 list)
        const int H2OIndex = 32;
        readonly double[] wetDry = new double[H2OIndex + 1], wetGas = new double[H2OIndex + 1];
        double wetH2O;

        public bool ProSim_GetDetailedMode => gasMethod == 7;
        public string ProSim_Compound_Name_String(int stream, int idx) => idx >= 0 && idx < H2OIndex ? ComponentName(1, idx + 1) : "";

        public void ProSim_SetWetCompoundAmounts(int stream, float[] amounts)
        {
            Array.Clear(wetDry, 0, wetDry.Length);
            if (amounts != null) for (int i = 0; i < amounts.Length && i < H2OIndex; i++) wetDry[i + 1] = amounts[i];
        }

        public void ProSim_SetRelativeHumidity(int stream, double tsF, double psG, double rhPct) { ProSim_ACI_SetRelativeHumidity(stream, tsF, psG, rhPct); }

        /// <summary>Adds water y = RH·Psat(Ts)/Ps to the dry amounts, renormalises, and sets up every stage's gas with it.</summary>
        public void ProSim_ACI_SetRelativeHumidity(int stream, double tsF, double psG, double rhPct)
        {
            double sum = 0;
            for (int i = 1; i <= H2OIndex; i++) sum += wetDry[i];
            if (sum <= 0) return;
            wetH2O = Math.Max(0, Math.Min(1, rhPct / 100 * WaterPsat(tsF) / Math.Max(0.1, psG + atmPress)));
            for (int i = 1; i <= H2OIndex; i++) wetGas[i] = wetDry[i] / sum * (1 - wetH2O);
            wetGas[H2OIndex] += wetH2O;
            for (int s = 1; s <= NumberOfStages; s++) SetupGas(wetGas, s, 1);
        }

        public double ProSim_GlobalMolecularWeight(int stream) => mw[1];

        /// <summary>Water condensed at a stage's suction (after the cooler before it), % of the wet gas.</summary>
        public double ProSim_FB_LiquidDropout(int stage)
        {
            if (stage < 1 || stage > NumberOfStages || wetH2O <= 0) return 0;
            double ySat = WaterPsat(StageInfo(stage, 3)) / Math.Max(0.1, StageInfo(stage, 1) + atmPress);
            return wetH2O > ySat && ySat < 1 ? 100 * (wetH2O - ySat) / (1 - ySat) : 0;
        }

        /// <summary>Water dew point (°F) of the wet gas at the stage's suction pressure: the lowest suction temperature without liquid; 0 for dry gas.</summary>
        public double StgMinTsLiquids_degF(int stage)
        {
            if (stage < 1 || stage > NumberOfStages || wetH2O <= 0) return 0;
            double log = Math.Log10(wetH2O * (StageInfo(stage, 1) + atmPress) / 0.0193368);
            double c = 1730.63 / (8.07131 - log) - 233.426;
            if (c > 100) c = 1810.94 / (8.14019 - log) - 244.485;
            return c * 1.8 + 32;
        }

        /// <summary>Vapour pressure of water, psia (Antoine, two ranges split at 100 °C).</summary>
        static double WaterPsat(double degF)
        {
            double c = (degF - 32) / 1.8;
            double log = c <= 100 ? 8.07131 - 1730.63 / (233.426 + c) : 8.14019 - 1810.94 / (244.485 + c);
            return Math.Pow(10, log) * 0.0193368;
        }
    }
}
