/*
 * Holds the operating-condition inputs of the compressor model, the allowed-power and torque
 * helpers, and the text forms of the error words. Setters write gauge pressures and °F
 * temperatures into the stage table `stg`, cylinder-end columns and the measured line-drop curves.
 * Stage-pressure setters keep adjacent stages linked through the cooler drop, so a stage's
 * discharge is always the next stage's suction plus `coolerDrop`, and they call `Balance` when
 * asked. `Reset` rebuilds every instance field from a fresh object and keeps only two flags.
 */
using System;
using System.Collections.Generic;

namespace eRCM_Kernel
{
    /// <summary>Operating-condition setters, limits and the error words.</summary>
    public partial class eRCM_KernelControl
    {
        /// <summary>
        /// All 64 bits set.
        /// </summary>
        internal const ulong LimitErrorsNoneRefValue = ulong.MaxValue;
        /// <summary>
        /// The bit values match the Throttling, Invalid, LoR and HiR entries of `ErrorTexts`.
        /// </summary>
        internal const ulong ErrThrottle = 0x20, ErrBadPoint = 0x2000, ErrLowRatio = 0x40000, ErrHighRatio = 0x80000;
        /// <summary>
        /// When set, `Balance` leaves the stage pressures unchanged and `EndCalc` takes the user
        /// Zs, Zd and Td values in place of computed ones.
        /// </summary>
        internal bool userPointMode;
        /// <summary>
        /// Per stage row, columns 0–5 hold speed min/max, clearance min/max and pressure min/max.
        /// Column 6 becomes 1 once any drop point is stored, which enables the curve in `LineDrop`.
        /// </summary>
        double[,] knownDrop = new double[MaxStg + 1, 7];
        /// <summary>
        /// Columns 1–8 hold sqrt(dP) at eight evenly spaced pressures across the stage's pressure
        /// span.
        /// </summary>
        double[,] knownDropPts = new double[MaxStg + 1, 9];

        public float ACI_CurrentRPM => (float)(rpm);
        public float ACI_SinglePointUnitBHP => (float)(unitBHP);
        public float ACI_SinglePointUnitFlow => (float)(unitFlow);
        public float EngineDataFuelRate => (float)(fuelRate);

        /// <summary>
        /// Only stores the speed; it takes effect at the next balance or calculation.
        /// </summary>
        public void ACI_ChangeSpeed(double newRpm) { rpm = newRpm; }

        public void ACI_ChangeOperatingConditionsTs1Ps1PdN(double ts1F, double ps1G, double pdNG)
        {
            // Without stages nothing is stored.
            if (nStages < 1) return;
            stg[1, 3] = ts1F; stg[1, 1] = ps1G; stg[nStages, 2] = pdNG;
            // Rebuilding the interstage pressures by equal ratio discards any interstage pressures
            // set earlier. `Balance` then corrects them for multi-stage units.
            SplitInterstage();
            if (nStages > 1) Balance();
        }

        public void ChangeOpCondition(double ps, double pd, double newRpm, double ts1, double ts2, double ts3, double ts4, double ts5, double ts6)
        {
            // Speed is set first so the balance run by the next call already uses the new rpm.
            ACI_ChangeSpeed(newRpm);
            ACI_ChangeOperatingConditionsTs1Ps1PdN(ts1, ps, pd);
            double[] ts = { 0, ts1, ts2, ts3, ts4, ts5, ts6 };
            // A zero temperature keeps that stage's current value. Each nonzero one reruns
            // `Balance`, so a 3-stage unit with both Ts2 and Ts3 given balances three times.
            for (int s = 2; s <= nStages; s++) if (ts[s] != 0) ACI_ChangeSuctTempF(ts[s], s, true);
        }

        public void ACI_ChangeSuctPressG(double psig, int stage, bool rebalance)
        {
            if (stage < 1 || stage > nStages) return;
            stg[stage, 1] = psig;
            // Keeps the previous stage's discharge linked: with psig 200 and `coolerDrop[1]` 5,
            // stage 1 discharge becomes 205.
            if (stage > 1) stg[stage - 1, 2] = psig + coolerDrop[stage - 1];
            if (rebalance && nStages > 1) Balance();
        }

        public void ACI_ChangeDischPressG(double psig, int stage, bool rebalance)
        {
            if (stage < 1 || stage > nStages) return;
            stg[stage, 2] = psig;
            // Mirror of the suction setter: discharge 205 with a cooler drop of 5 makes the next
            // suction 200.
            if (stage < nStages) stg[stage + 1, 1] = psig - coolerDrop[stage];
            if (rebalance && nStages > 1) Balance();
        }

        public void ACI_ChangeSuctTempF(double degF, long stage, bool rebalance)
        {
            if (stage < 1 || stage > nStages) return;
            // Stored in °F; `StageTs` adds 459.67 unless the previous stage has no cooler.
            stg[stage, 3] = degF;
            if (rebalance && nStages > 1) Balance();
        }

        public void ACI_SetStageDataBaseTs(long stage, double degF) { if (stage >= 1 && stage <= MaxStg) stg[stage, 21] = degF; }
        /// <summary>
        /// Stores the base pressure and temperature, then reruns `SetupGasAll`.
        /// </summary>
        public void ACI_ChangeBaseConditions(double pBasePsia, double tBaseR) { basePsia = pBasePsia; baseR = tBaseR; SetupGasAll(); }
        public void ACI_SetStationATMPressure(double psia) { atmPress = psia; }
        public void ACI_SetStationAmbientTempF(double degF) { ambientF = degF; }
        /// <summary>
        /// `coolerDrop[s]` is the drop between stage s discharge and stage s+1 suction.
        /// </summary>
        public void ACI_SetACECoolerPressureDrop(int stage, double psi) { if (stage >= 1 && stage <= MaxStg) coolerDrop[stage] = psi; }
        /// <summary>
        /// `Balance` uses `fixedInterPsig` only when `special2StageMode` is 1.
        /// </summary>
        public void SetFixedInterstagePressureG(int stage, double psig) { if (stage >= 1 && stage <= MaxStg) { fixedInterPsig[stage] = psig; stg[stage, 139] = psig; } }
        /// <summary>
        /// The sign selects the column: 3 stores 3 in column 129 and 0 in 130, while -2 stores 0
        /// and 2. `Mismatch` adds column 129 to, and subtracts 130 from, what stage s passes on.
        /// </summary>
        public void SetSideStreamVolumeINOUT(int stage, double mmscfd) { if (stage >= 1 && stage <= MaxStg) { stg[stage, 129] = Math.Max(0, mmscfd); stg[stage, 130] = Math.Max(0, -mmscfd); } }
        /// <summary>
        /// Only k of 1 or 2 is accepted, written to columns 3 or 4 of range row 1.
        /// </summary>
        public void ACI_SetRangesDischPressG(int k, double psig) { if (k == 1 || k == 2) rng[1, k + 2] = psig; }
        public void ACI_SetVVPPercentOpen(int c, double frac) { if (c >= 0 && c <= MaxCyl) vvpOpen[c] = frac; }

        /// <summary>
        /// Stored as percent, so 0.15 becomes 15. End 1 is the head end, end 2 the crank end.
        /// </summary>
        public void ACI_SetCylinderEndEffClr(int c, double frac, int end) { if (c >= 1 && c <= MaxCyl && (end == 1 || end == 2)) End(end)[c, 10] = frac * 100; }
        /// <summary>
        /// Columns 139 and 140 are the suction valve resistance factors `EndCalc` uses for active
        /// and deactivated ends; column 141 is the discharge factor.
        /// </summary>
        public void ACI_SetCylEndResFactSuctAct(int c, double v, int end) { SetEndCol(c, end, 139, v); }
        public void ACI_SetCylEndResFactSuctDeact(int c, double v, int end) { SetEndCol(c, end, 140, v); }
        public void ACI_SetCylEndResFactDischAct(int c, double v, int end) { SetEndCol(c, end, 141, v); }
        public void ACI_SetCylEndResFactDischDiact(int c, double v, int end) { SetEndCol(c, end, 142, v); }
        /// <summary>
        /// The fraction times the flange pressure is added to the end's valve drop in `EndCalc`;
        /// index 0 is the head end, 1 the crank end.
        /// </summary>
        public void ACI_SetCylEndPercentPressDrpIntoThisEnd(int c, double frac, int end) { if (c >= 0 && c <= MaxCyl && (end == 1 || end == 2)) dropIn[c, end - 1] = frac; }
        public void ACI_SetCylEndPercentPressDrpOutThisEnd(int c, double frac, int end) { if (c >= 0 && c <= MaxCyl && (end == 1 || end == 2)) dropOut[c, end - 1] = frac; }
        /// <summary>
        /// Any value other than 1 selects `ce`; callers check `end` before using it.
        /// </summary>
        double[,] End(int end) => end == 1 ? he : ce;
        void SetEndCol(int c, int end, int col, double v) { if (c >= 0 && c <= MaxCyl && (end == 1 || end == 2)) End(end)[c, col] = v; }

        // Known line pressure drops: per stage, a speed/clearance/pressure span and 8 points of sqrt(dP) over the pressure span.
        public void ACI_SetKnownPressureDropsSpeedMin(int set, long stage, double v) { SetKnown(stage, 0, v); }
        public void ACI_SetKnownPressureDropsSpeedMax(int set, long stage, double v) { SetKnown(stage, 1, v); }
        public void ACI_SetKnownPressureDropsClrMin(int set, long stage, double v) { SetKnown(stage, 2, v); }
        public void ACI_SetKnownPressureDropsClrMax(int set, long stage, double v) { SetKnown(stage, 3, v); }
        public void ACI_SetKnownPressureDropsPressureMin(int set, long stage, double v) { SetKnown(stage, 4, v); }
        public void ACI_SetKnownPressureDropsPressureMax(int set, long stage, double v) { SetKnown(stage, 5, v); }
        /// <summary>
        /// Storing any point turns on the curve for the stage through column 6.
        /// </summary>
        public void ACI_SetKnownPressureDropsPDrops(int set, long stage, long idx, double sqrtDp) { if (stage >= 1 && stage <= MaxStg && idx >= 1 && idx <= 8) { knownDropPts[stage, idx] = sqrtDp; knownDrop[stage, 6] = 1; } }
        void SetKnown(long stage, int k, double v) { if (stage >= 1 && stage <= MaxStg) knownDrop[stage, k] = v; }

        /// <summary>Measured suction line drop of a stage at its suction pressure and the current speed, or the file value.</summary>
        double LineDrop(int s, double psig)
        {
            // Falls back to `suctLineDrop` when no points are stored or the pressure span is empty
            // or inverted.
            if (knownDrop[s, 6] == 0 || knownDrop[s, 5] <= knownDrop[s, 4]) return suctLineDrop[s];
            // `f` runs 0 to 7 across the eight points: with a span of 100–200 psig and psig 150, f
            // = 3.5. The pressure is clamped, so values outside the span use point 1 or point 8.
            double f = Math.Max(0, Math.Min(1, (psig - knownDrop[s, 4]) / (knownDrop[s, 5] - knownDrop[s, 4]))) * 7;
            // Capping i at 6 keeps index i+2 within the eight points.
            int i = Math.Min(6, (int)f);
            // Linear interpolation of sqrt(dP): f 3.5 lies halfway between points 4 and 5.
            double sq = knownDropPts[s, i + 1] + (f - i) * (knownDropPts[s, i + 2] - knownDropPts[s, i + 1]);
            // The speed-max column is the reference speed, floored at 1 to avoid dividing by zero.
            double refRpm = Math.Max(1, knownDrop[s, 1]);
            // Squaring the interpolated root gives the drop, which then grows with the square of
            // speed relative to the reference.
            return sq * sq * Math.Pow(rpm / refRpm, 2);
        }

        // ---- limits
        public double ACI_FrameRatedTorque => ratedTorque;
        /// <summary>
        /// A fraction of rated torque; `MaxAllowedAt` multiplies rated HP by it.
        /// </summary>
        public void ACI_SetFrameRatedTorque(double frac) { ratedTorque = frac; }
        public float ACI_FrameMaxAllowedBHP => (float)(maxAllowedBHP);
        public float MaxAllowedLoad => (float)(maxAllowedBHP);
        public void ACI_SetFrameMaxAllowedBHP(double bhp) { maxAllowedBHP = bhp; }
        public void ACI_SetEngineDataDriverBHP(double bhp) { driverBHP = bhp; }
        public void ACI_SetTorqueOverShoot(double f) { torqueOverShoot = f; }
        public float TorqueLimit { get => (float)torqueLimit; set => torqueLimit = value; }

        /// <summary>Allowed BHP at a speed: the lower of the frame's constant-torque line and the derated driver.</summary>
        public float ACI_FindMaxAllowedBHP(double atRpm) => (float)MaxAllowedAt(atRpm);

        /// <summary>
        /// The frame limit scales linearly with speed: rated HP 1000, torque fraction 1.0 and rated
        /// rpm 1200 give 750 at 900 rpm. The driver uses `driverBHP` if set, else `driverMaxHP`, is
        /// reduced in proportion to speed below `engineMaxRPM`, then derated for ambient
        /// temperature. With no driver data only the frame line applies.
        /// </summary>
        double MaxAllowedAt(double atRpm)
        {
            double frame = ratedRPM > 0 ? ratedHP * ratedTorque * atRpm / ratedRPM : ratedHP * ratedTorque;
            double drv = driverBHP > 0 ? driverBHP : driverMaxHP;
            if (drv <= 0) return frame;
            if (engineMaxRPM > 0) drv *= Math.Min(1, atRpm / engineMaxRPM);
            return Math.Min(frame, drv * Derate(ambientF));
        }

        /// <summary>
        /// Row 0 of `derate` holds temperatures in °F and row 1 the factors, in columns 1–21. `n`
        /// is the last column with a nonzero temperature or a positive factor. The search takes the
        /// first temperature at or above `tF`, so temperatures are expected in ascending order.
        /// Points 60 °F/1.0 and 100 °F/0.9 give 0.95 at 80 °F. Values below the table return the
        /// first factor and values above it the last.
        /// </summary>
        double Derate(double tF)
        {
            int n = 0;
            for (int r = 1; r <= 21; r++) if (derate[0, r] != 0 || derate[1, r] > 0) n = r;
            if (n == 0) return 1;
            if (tF <= derate[0, 1]) return derate[1, 1];
            for (int r = 2; r <= n; r++)
                if (tF <= derate[0, r])
                    return derate[1, r - 1] + (tF - derate[0, r - 1]) / (derate[0, r] - derate[0, r - 1]) * (derate[1, r] - derate[1, r - 1]);
            return derate[1, n];
        }

        public float ACI_TorquePoint(double bhp) => (float)TorqueAt(bhp);

        /// <summary>
        /// Returns the fraction of rated torque: rated HP is scaled to the current speed, so 600
        /// BHP at 900 rpm, with 1000 HP rated at 1200 rpm, gives 600/750 = 0.8. Returns 0 when
        /// rated HP is not positive.
        /// </summary>
        double TorqueAt(double bhp)
        {
            double rated = ratedRPM > 0 && rpm > 0 ? ratedHP * rpm / ratedRPM : ratedHP;
            return rated > 0 ? bhp / rated : 0;
        }

        // ---- error words
        public ulong ACI_ErrorsFound => errors;
        public void ACI_SetErrorsFound(ulong e) { errors = e; }
        public ulong ACI_WarningsFound => warnings;
        public void ACI_SetWarningsFound(ulong w) { warnings = w; }
        public ulong LimitErrorsNoneRef => LimitErrorsNoneRefValue;
        public ulong ACI_LimitsErrorFilter => limitsFilter;
        public void ACI_SetLimitsErrorFilter(ulong f) { limitsFilter = f; }
        public void ACI_SetLimitUserErrorsFilter(ulong f) { userFilter = f; }

        /// <summary>
        /// Each entry pairs a bit with a full and a brief text. Table order sets output order. Bits
        /// absent here, such as 128 or 256, are reported only generically.
        /// </summary>
        static readonly (ulong bit, string full, string brief)[] ErrorTexts =
        {
            (1, "Discharge pressure exceeds the cylinder maximum allowable working pressure", "MAWP"),
            (2, "Discharge temperature exceeds its limit", "Td"),
            (4, "Gas rod load exceeds its limit", "GRL"),
            (8, "Combined (gas + inertia) rod load exceeds its limit", "NRL"),
            (16, "Low suction or discharge volumetric efficiency", "VE"),
            (32, "Throttling occurs", "Thr"),
            (64, "Gas compressibility prediction problem", "Z"),
            (1024, "Throw failed the rod reversal check", "Rev"),
            (2048, "Pin reversal forces below the allowed minimum", "PinF"),
            (4096, "API 3 % reversal force rule not met", "API3%"),
            (8192, "Non-obtainable goal or invalid operating point", "Invalid"),
            (16384, "Blank-off occurs (no flow through a cylinder end)", "Blank"),
            (131072, "Estimated cylinder temperature exceeds the cylinder limit", "CylT"),
            (262144, "Low compression ratio", "LoR"),
            (524288, "High compression ratio", "HiR"),
            (1048576, "OEM special gas rod load check failed", "OEM"),
            (2097152, "Power per throw exceeds its limit", "HP/T"),
            (4194304, "Load step outside its bounds", "Bnd"),
            (16777216, "Cooler flow exceeds its limit", "Cool"),
        };

        /// <summary>
        /// Error lines come first, then warning lines with a prefix, then one line holding the
        /// combined value of any error bits not in the table. Unlisted warning bits are dropped.
        /// With no bits the result is an empty string. For example, 33 (bits 1 and 32) yields the
        /// MAWP and throttling lines.
        /// </summary>
        public string FullEnglishErrors(ulong errorBits, ulong warningBits)
        {
            var lines = new List<string>();
            foreach (var e in ErrorTexts) if ((errorBits & e.bit) != 0) lines.Add(e.full);
            foreach (var e in ErrorTexts) if ((warningBits & e.bit) != 0) lines.Add("Warning, within 5 % of: " + e.full);
            ulong known = 0;
            foreach (var e in ErrorTexts) known |= e.bit;
            if ((errorBits & ~known) != 0) lines.Add("Other limit errors (code " + (errorBits & ~known) + ")");
            return string.Join("\r\n", lines);
        }

        /// <summary>
        /// Brief tags are joined with commas in table order: 262176 (32 and 262144) gives
        /// "Thr,LoR". "Err" appears only when the word is nonzero but has no listed bit.
        /// </summary>
        public string ShortEnglishErrors(ulong errorBits)
        {
            var parts = new List<string>();
            foreach (var e in ErrorTexts) if ((errorBits & e.bit) != 0) parts.Add(e.brief);
            if (parts.Count == 0 && errorBits != 0) parts.Add("Err");
            return string.Join(",", parts);
        }

        /// <summary>Clears the unit, the state, the results and the filters.</summary>
        public void Reset()
        {
            // Saves the two flags, builds a fresh object and copies every instance field from it
            // by reflection, then restores the flags. Array fields end up referring to the fresh
            // object's arrays, so arrays read from this object before the reset no longer reflect
            // its state. `kinR` returns to -1, so the kinematic tables are rebuilt on the next
            // throw calculation.
            bool only = aciOnly, host = isHost;
            var fresh = new eRCM_KernelControl();
            foreach (var f in typeof(eRCM_KernelControl).GetFields(System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Public))
                f.SetValue(this, f.GetValue(fresh));
            aciOnly = only; isHost = host;
        }
    }
}
