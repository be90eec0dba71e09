/*
 * Parses a viewer file in two passes and loads it into the kernel's unit arrays and fields. The
 * first pass turns the text into a case-insensitive map from section name to that section's
 * key/value pairs, kept in file order. The second pass reads typed values from that map through
 * Str, Val, Num and Nums, each with a default when the key is absent. The header and unit counts
 * are checked before Reset, so the kernel is cleared only once a file has passed those checks.
 * Once the tables are filled, the loader sets a starting operating point and runs one calculation.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;

namespace eRCM_Kernel
{
    /// <summary>The viewer file (*.rvf, *.rvf2): UTF-8 text of [Section] headers and key=value lines; ';' starts a comment.</summary>
    public partial class eRCM_KernelControl
    {
        /// <summary>Loads a viewer file into the kernel. Returns "" on success, else the reason it could not be loaded (the kernel then keeps what it held).</summary>
        public string LoadViewerFile(string path)
        {
            if (string.IsNullOrEmpty(path) || !File.Exists(path)) return "File not found: " + path;
            // Section names compare without regard to case, so "[stage 1]" and "[Stage 1]" land in
            // the same list.
            var sec = new Dictionary<string, List<KeyValuePair<string, string>>>(StringComparer.OrdinalIgnoreCase);
            // Stays null until the first header, so key lines before any header are dropped.
            List<KeyValuePair<string, string>> cur = null;
            try
            {
                foreach (var raw in File.ReadAllLines(path))
                {
                    string line = raw.Trim();
                    if (line.Length == 0 || line[0] == ';') continue;
                    if (line[0] == '[' && line.EndsWith("]"))
                    {
                        // Runs of spaces inside the brackets collapse to one. For example "[Stage
                        // 2]" becomes "Stage 2". A repeated header reopens the existing list, so
                        // its keys append to the earlier ones.
                        string name = string.Join(" ", line.Substring(1, line.Length - 2).Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries));
                        if (!sec.TryGetValue(name, out cur)) sec[name] = cur = new List<KeyValuePair<string, string>>();
                        continue;
                    }
                    int eq = line.IndexOf('=');
                    // A line with no '=' or with '=' as its first character (an empty key) is
                    // skipped.
                    if (cur == null || eq < 1) continue;
                    cur.Add(new KeyValuePair<string, string>(line.Substring(0, eq).Trim(), line.Substring(eq + 1).Trim()));
                }
            }
            catch (Exception ex) { return ex.Message; }
            // Both a File and a Unit section must exist, and File.Format must parse to 1 or more.
            if (!sec.ContainsKey("File") || !sec.ContainsKey("Unit") || Val(sec, "File", "Format") < 1) return "Not a viewer file: " + path;
            int ns = (int)Val(sec, "Unit", "Stages"), nt = (int)Val(sec, "Unit", "Throws"), nc = (int)Val(sec, "Unit", "Cylinders"), nl = (int)Val(sec, "Unit", "LoadSteps");
            // Every count must lie in 1 to its maximum, because the tables are sized Max+1 and
            // filled from index 1.
            if (ns < 1 || ns > MaxStg || nt < 1 || nt > MaxThr || nc < 1 || nc > MaxCyl || nl < 1 || nl > MaxLS) return "The unit's counts are out of range in " + path;

            // The two filters are saved around Reset and written back after it, so they carry over
            // from one loaded file to the next.
            ulong keepUser = userFilter, keepLim = limitsFilter;
            Reset();
            userFilter = keepUser; limitsFilter = keepLim;
            nStages = ns; nThrows = nt; nCyls = nc; nLS = nl;

            created = Str(sec, "File", "Created"); createdBy = Str(sec, "File", "CreatedBy"); createdWith = Str(sec, "File", "CreatedWith");
            notes = Str(sec, "File", "Notes"); allowPrint = Val(sec, "File", "AllowPrint", 1) != 0; usersLimits = (int)Val(sec, "File", "UsersLimits");
            fileLocked = Val(sec, "File", "Locked") != 0; verifierNote = Str(sec, "File", "VerifierNote");
            unitName = Str(sec, "Unit", "Name"); frameName = Str(sec, "Unit", "Frame"); oemId = (int)Val(sec, "Unit", "OEMID"); oemName = Str(sec, "Unit", "OEMName");
            special2StageMode = (int)Val(sec, "Unit", "Special2StageMode"); viewerLSApproach = (int)Val(sec, "Unit", "ViewerLSApproach");
            lsSelectionOnFlow = (int)Val(sec, "Unit", "LSSelectionOnFlow"); ignoreInternalGRL = (int)Val(sec, "Unit", "IgnoreInternalGasRodLoadErrors");

            atmPress = Val(sec, "Site", "AtmPsia", 14.696); elevation = Val(sec, "Site", "ElevationFt"); ambientF = Val(sec, "Site", "AmbientF", 60);
            relHumidity = Val(sec, "Site", "RelHumidityPct"); basePsia = Val(sec, "Site", "BasePsia", 14.65); baseR = Val(sec, "Site", "BaseR", 519.67);

            const string F = "Frame";
            ratedRPM = Val(sec, F, "RatedRPM"); ratedHP = Val(sec, F, "RatedHP"); stroke = Val(sec, F, "StrokeIn"); conRod = Val(sec, F, "ConRodIn");
            mechEff = Val(sec, F, "MechEffFrac", 0.95); fixedAux = Val(sec, F, "FixedAuxHP"); friction = Val(sec, F, "FrictionHP"); auxExp = Val(sec, F, "AuxLoadExponent", 1);
            hpAdj = Val(sec, F, "HPAdjust", 1); flowAdj = Val(sec, F, "FlowAdjust", 1); minVE = Val(sec, F, "MinVEFrac", 0.2); minVEd = Val(sec, F, "MinVEdFrac", 0.3);
            maxVE = Val(sec, F, "MaxVEFrac", 1); minRevDeg = Val(sec, F, "MinReversalDeg", 15); minOppForce = Val(sec, F, "MinOppForcePct", 3);
            bhpPerThrow = Val(sec, F, "BHPLimitPerThrowHP", NoData); torqueLimit = Val(sec, F, "TorqueLimitPct", 100);
            absMinRatio = Val(sec, F, "MinRatio", 1); absMaxRatio = Val(sec, F, "MaxRatio", 10); absMinLoad = Val(sec, F, "AbsMinLoadHP");
            // MaxStageDeltaPsi is stored in column 134 of stage row 1. If the key is absent, it
            // defaults to NoData.
            stg[1, 134] = Val(sec, F, "MaxStageDeltaPsi", NoData);
            // Reads MaxCoolerFlow0 through MaxCoolerFlow5 into slots 0 to 5.
            for (int i = 0; i <= 5; i++) maxCoolerFlow[i] = Val(sec, F, "MaxCoolerFlow" + i);

            driverMaxHP = Val(sec, "Driver", "MaxHP"); engineInUse = Val(sec, "Driver", "EngineInUse") != 0; engineMaxRPM = Val(sec, "Driver", "EngineMaxRPM");
            fuelA0 = Val(sec, "Driver", "FuelA0"); fuelA1 = Val(sec, "Driver", "FuelA1"); fuelA2 = Val(sec, "Driver", "FuelA2");
            // Each DerateN value is "a,b". Rows with fewer than two numbers leave derate unchanged
            // for that row.
            for (int i = 1; i <= 21; i++) { var d = Nums(Str(sec, "Driver", "Derate" + i)); if (d.Length >= 2) { derate[0, i] = d[0]; derate[1, i] = d[1]; } }

            string[] rk = { "", "PsMin", "PsMax", "PdMin", "PdMax", "RPMMin", "RPMMax", "TorqueMinFrac", "TorqueMaxFrac", "AmbientMinF", "AmbientMaxF" };
            // The same ten Ranges keys go into every row from 0 to MaxStg, so columns 1 to 10 are
            // identical across rows. Columns 11 and 12 are set per stage further down.
            for (int r = 0; r <= MaxStg; r++) for (int k = 1; k <= 10; k++) rng[r, k] = Val(sec, "Ranges", rk[k]);

            gasMethod = (int)Val(sec, "Gas", "Method", 2);
            // At least one analysis slot always exists, even when Analyses is 0 or missing.
            int ng = Math.Max(1, (int)Val(sec, "Gas", "Analyses", 1));
            gasAnalysis = new double[ng + 1][];
            for (int g = 0; g <= ng; g++)
            {
                gasAnalysis[g] = new double[33];
                // Only keys "C1" to "C32" (either case of C) in section "Gas g" are used. A
                // repeated component key overwrites the earlier one, so the last one wins.
                if (g > 0 && sec.TryGetValue("Gas " + g, out var list))
                    foreach (var kv in list)
                        if (kv.Key.Length > 1 && (kv.Key[0] == 'C' || kv.Key[0] == 'c') && int.TryParse(kv.Key.Substring(1), out int idx) && idx >= 1 && idx <= 32)
                            gasAnalysis[g][idx] = Num(kv.Value);
            }
            // Row 0 becomes the same array as row 1, not a copy, so a change to either row shows
            // in both.
            gasAnalysis[0] = gasAnalysis[1];

            for (int s = 1; s <= ns; s++)
            {
                string S = "Stage " + s;
                // The suction temperature defaults to 80 and is written to both column 3 and
                // column 21.
                stg[s, 3] = stg[s, 21] = Val(sec, S, "TsF", 80);
                rng[s, 11] = Val(sec, S, "TsMinF"); rng[s, 12] = Val(sec, S, "TsMaxF");
                stg[s, 7] = Val(sec, S, "K", 1.28); dynK[s] = Val(sec, S, "DynamicK") != 0;
                coolerOutF[s] = Val(sec, S, "CoolerOutF", NoData); coolerDrop[s] = Val(sec, S, "CoolerDropPsi");
                suctLineDrop[s] = Val(sec, S, "SuctLineDropPsi"); dischLineDrop[s] = Val(sec, S, "DischLineDropPsi");
                stg[s, 129] = Val(sec, S, "SideInMMscfd"); stg[s, 130] = Val(sec, S, "SideOutMMscfd");
                fixedInterPsig[s] = stg[s, 139] = Val(sec, S, "FixedInterstagePsig"); stg[s, 140] = Val(sec, S, "DropoutFrac");
                // The stage's analysis number is clamped to 1..ng. With ng = 2, a value of 5
                // becomes 2 and a value of 0 becomes 1.
                stageGas[s] = Math.Max(1, Math.Min(ng, (int)Val(sec, S, "GasAnalysis", 1)));
            }
            // Unused stages get NoData, which ACI_StageDataGasCooledTempF then reports.
            for (int s = ns + 1; s <= MaxStg; s++) coolerOutF[s] = NoData;

            for (int t = 1; t <= nt; t++)
            {
                string T = "Throw " + t;
                throwBlank[t] = Val(sec, T, "Blank") != 0;
                // The HE and CE cylinder numbers default to the throw's own number.
                thr[t, 128] = Val(sec, T, "HECyl", t); thr[t, 133] = Val(sec, T, "CECyl", t);
                thr[t, 11] = Val(sec, T, "GasRLCompLbf"); thr[t, 12] = Val(sec, T, "GasRLTensLbf");
                nrlComp[t] = thr[t, 15] = Val(sec, T, "NetRLCompLbf"); nrlTens[t] = thr[t, 16] = Val(sec, T, "NetRLTensLbf");
                thr[t, 23] = Val(sec, T, "RecipMassLb"); thr[t, 22] = Val(sec, T, "PistonRodMassLb"); throwPhase[t] = Val(sec, T, "PhaseDeg");
            }

            // ek, ec and ed are parallel arrays: key suffix, table column and default. They must
            // keep the same length and order. For example, "SuctCoef" goes to column 147 with
            // default 1.
            string[] ek = { "BoreIn", "RodIn", "MWPPsig", "MaxTdF", "LeakFrac", "SuctAreaIn2", "DischAreaIn2", "SuctAreaDeactIn2", "DischAreaDeactIn2", "SuctCoef", "DischCoef", "KSuct", "KSuctDeact", "KDisch", "KDischDeact", "Device", "VVCPMaxStrokeIn" };
            int[] ec = { 18, 19, 24, 33, 22, 25, 26, 27, 28, 147, 148, 139, 140, 141, 142, 157, 38 };
            double[] ed = { 0, 0, 0, 0, 0, 0, 0, 0, 0, 1, 1, 1, 1, 1, 1, 0, 0 };
            for (int c = 1; c <= nc; c++)
            {
                string C = "Cylinder " + c;
                cylThrow[c] = (int)Val(sec, C, "Throw", c); cylStage[c] = (int)Val(sec, C, "Stage", 1);
                cylTandem[c] = Val(sec, C, "Tandem") != 0; cylOmitted[c] = Val(sec, C, "Omitted") != 0;
                nonLube[c] = Val(sec, C, "NonLubeFactor", 1); mechEffCyl[c] = he[c, 21] = Val(sec, C, "MechEff", 1);
                vvpPresent[c] = Val(sec, C, "VVP") != 0; vvpOpen[c] = Val(sec, C, "VVPOpenFrac");
                for (int e = 0; e < 2; e++)
                {
                    // a refers to the he or ce field array itself, so the writes below land in the
                    // kernel's tables.
                    var a = e == 0 ? he : ce; string p = e == 0 ? "HE." : "CE.";
                    for (int i = 0; i < ek.Length; i++) a[c, ec[i]] = Val(sec, C, p + ek[i], ed[i]);
                    a[c, 17] = cylStage[c];
                    // ClrPct is stored as a fraction. For example, 12.5 becomes 0.125, and column
                    // 9 gets back 12.5.
                    baseClr[c, e] = Val(sec, C, p + "ClrPct") / 100;
                    a[c, 9] = baseClr[c, e] * 100;
                    // Column 10 repeats the clearance only when the bore (column 18) is positive;
                    // otherwise it holds -1.
                    a[c, 10] = a[c, 18] > 0 ? a[c, 9] : -1;
                    // An end is active only if it has a positive bore and its Active key is not 0;
                    // Active defaults to 1.
                    endActive[c, e] = a[c, 18] > 0 && Val(sec, C, p + "Active", 1) != 0;
                    a[c, 20] = endActive[c, e] ? 1 : 0;
                    dropIn[c, e] = Val(sec, C, p + "DropInPct") / 100; dropOut[c, e] = Val(sec, C, p + "DropOutPct") / 100;
                    vvcpAddClr[c, e] = Val(sec, C, p + "VVCPMaxAddClrPct");
                }
            }

            for (int l = 1; l <= nl; l++)
            {
                string L = "LoadStep " + l;
                lsName[l] = Str(sec, L, "Name"); if (lsName[l] == "") lsName[l] = "Load Step " + l;
                lsActive[l] = Val(sec, L, "Active", 1) != 0; lsColor[l] = (int)Val(sec, L, "Color");
                // A missing BoundMin keeps the Missing sentinel that the constructor also uses.
                lsBound[l, 1] = Val(sec, L, "BoundMin", Missing);
                for (int c = 1; c <= nc; c++)
                    for (int e = 0; e < 2; e++)
                    {
                        string p = "C" + c + (e == 0 ? ".HE." : ".CE.");
                        // A load step can switch an end off but never on: an end that is inactive
                        // on the cylinder stays inactive in every load step.
                        lsEndActive[l, c, e] = endActive[c, e] && Val(sec, L, p + "Active", 1) != 0;
                        // The default is the cylinder's own clearance. For example, a base of
                        // 0.125 gives a default of 12.5, which is stored as 0.125.
                        lsClr[l, c, e] = Val(sec, L, p + "ClrPct", baseClr[c, e] * 100) / 100;
                        lsOpen[l, c, e] = Val(sec, L, p + "OpenFrac");
                    }
            }

            rpmConstrInUse = (int)Val(sec, "RPMConstraints", "InUse"); ptConstrInUse = Val(sec, "RPMConstraints", "PTInUse") != 0;
            for (int i = 1; i <= 5; i++)
            {
                // The split stops at 3 parts, so commas after the second one stay in the load-step
                // text. "300,900,A,B" gives 300, 900 and "A,B". A missing row yields one empty
                // part and is skipped.
                var parts = Str(sec, "RPMConstraints", "Row" + i).Split(new[] { ',' }, 3);
                if (parts.Length < 2) continue;
                rpmConstrSpeed[i, 0] = Num(parts[0]); rpmConstrSpeed[i, 1] = Num(parts[1]);
                rpmConstrLS[i] = parts.Length > 2 ? parts[2].Trim() : "";
            }
            // Info pairs fill slots 1..MaxInfo in file order; any extra pairs are ignored.
            if (sec.TryGetValue("Info", out var info))
                for (int i = 0; i < info.Count && i < MaxInfo; i++) { infoName[i + 1] = info[i].Key; infoData[i + 1] = info[i].Value; }

            // initial operating state: rated speed, mid-range pressures, load step 1
            rpm = ratedRPM > 0 ? ratedRPM : rng[1, 6];
            // Column 8 of range row 1 is TorqueMaxFrac; when it is zero or negative, 1 is used.
            ratedTorque = rng[1, 8] > 0 ? rng[1, 8] : 1;
            maxAllowedBHP = ACI_FindMaxAllowedBHP(rpm);
            SetupGasAll();
            ACI_SetupUnit();
            ACI_ImplementLoadStepClrs(1);
            // Starts from stage 1's suction temperature and the midpoints of the ranges. For
            // example, PsMin 50 and PsMax 150 give Ps = 100.
            ACI_ChangeOperatingConditionsTs1Ps1PdN(stg[1, 21], (rng[1, 1] + rng[1, 2]) / 2, (rng[1, 3] + rng[1, 4]) / 2);
            ACI_CalcSinglePoint(1, false, true);
            // Counters are cleared after the first calculation, so a successful load starts with
            // no errors or warnings.
            errors = 0; warnings = 0;
            return "";
        }

        /// <summary>
        /// Returns the first matching key in the section, compared without regard to case. It
        /// returns "" when the section or key is absent, so an empty value looks the same as a
        /// missing one.
        /// </summary>
        static string Str(Dictionary<string, List<KeyValuePair<string, string>>> sec, string s, string key)
        {
            if (sec.TryGetValue(s, out var list)) foreach (var kv in list) if (string.Equals(kv.Key, key, StringComparison.OrdinalIgnoreCase)) return kv.Value;
            return "";
        }

        static double Val(Dictionary<string, List<KeyValuePair<string, string>>> sec, string s, string key, double def = 0)
        {
            string v = Str(sec, s, key);
            // An absent, empty or unparsable value gives def. The invariant culture means "1.5"
            // parses, while "1,5" falls back to def.
            return v != "" && double.TryParse(v, NumberStyles.Float, CultureInfo.InvariantCulture, out double d) ? d : def;
        }

        /// <summary>
        /// Unlike Val, an unparsable string gives 0, not a caller-chosen default.
        /// </summary>
        static double Num(string v) => double.TryParse(v.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, out double d) ? d : 0;

        static double[] Nums(string v)
        {
            // "" gives an empty array. Empty pieces read as 0, so "1,,2" gives {1, 0, 2}.
            if (v == "") return new double[0];
            var p = v.Split(',');
            var r = new double[p.Length];
            for (int i = 0; i < p.Length; i++) r[i] = Num(p[i]);
            return r;
        }
    }
}
