/*
 * Computes one operating point of a multi-stage reciprocating compressor. `ACI_CalcSinglePoint`
 * first runs `Balance`, which searches each interstage discharge pressure until stage s's flow
 * plus side streams equals stage s+1's flow; every trial runs `StageCalc` without storing. A
 * stored `StageCalc` pass then fills each stage through `EndCalc`, one call per cylinder end,
 * which saves the in-cylinder valve pressures. Finally `ThrowCalc` uses those saved pressures for
 * rod loads and pin reversal. All results go into the shared `stg`, `he`, `ce` and `thr` tables
 * and the `errors`/`warnings` words. Clearance columns 10 and 20 are prepared beforehand by
 * `ACI_ImplementLoadStepClrs`.
 */
using System;

namespace eRCM_Kernel
{
    /// <summary>Single-point model: per cylinder end, stage balance, throw rod loads and unit totals.</summary>
    public partial class eRCM_KernelControl
    {
        /// <summary>
        /// G in ft/s² and RU in ft·lbf/(lbmol·R). FlowFactor turns scf per minute into MMscfd: 1440
        /// minutes per day times 1e-6.
        /// </summary>
        const double G = 32.174, RU = 1545.35, FlowFactor = 1440e-6;
        /// <summary>When set (user point, live or fixed pressures), the stage pressures are used as given.</summary>
        internal bool skipBalance;
        /// <summary>In-cylinder (valve) suction and discharge pressures of each end, psia, and its k, from the last calculation.</summary>
        internal double[,] pSuctV = new double[MaxCyl + 1, 2], pDischV = new double[MaxCyl + 1, 2], kEnd = new double[MaxCyl + 1, 2];

        /// <summary>
        /// Converts gauge pressure to absolute using the station atmospheric pressure.
        /// </summary>
        double Abs(double psig) => psig + atmPress;

        /// <summary>Effective clearance fraction of an end in a load step (step override, step value or base, plus the step's device opening).</summary>
        internal double StepClr(int ls, int c, int e)
        {
            // A positive override wins, then a positive step value, then the base clearance. The
            // device term is added on top: base 0.12 with opening 1 and an added clearance of 10
            // gives 0.22.
            if (c < 1 || c > MaxCyl) return 0;
            double clr = Get3(lsClrOverride, ls, c, e);
            if (clr <= 0) clr = Get3(lsClr, ls, c, e);
            if (clr <= 0) clr = baseClr[c, e];
            return clr + Get3(lsOpen, ls, c, e) * vvcpAddClr[c, e] / 100;
        }

        public void ACI_ImplementLoadStepClrs(int ls)
        {
            // Load steps outside 1..nLS are ignored.
            if (ls < 1 || ls > nLS) return;
            for (int c = 1; c <= nCyls; c++)
                for (int e = 0; e < 2; e++)
                {
                    var a = e == 0 ? he : ce;
                    // Ends with no bore get clearance -1 and are marked inactive; `StageCalc` and
                    // `EndState` skip ends whose clearance is negative.
                    if (a[c, 18] <= 0) { a[c, 10] = -1; a[c, 20] = 0; continue; }
                    double clr = StepClr(ls, c, e);
                    // The head end of a cylinder with a variable-volume pocket also gets its
                    // opening fraction, unless column 157 is set.
                    if (vvpPresent[c] && e == 0 && a[c, 157] == 0) clr += vvpOpen[c] * vvcpAddClr[c, e] / 100;
                    // Column 10 holds percent, which `EndCalc` divides back by 100.
                    a[c, 10] = clr * 100;
                    a[c, 20] = lsEndActive[ls, c, e] ? 1 : 0;
                }
        }

        /// <summary>
        /// The load-step number only gates the call; the balance starts from the current stage
        /// pressures.
        /// </summary>
        public void ACI_ImplementLoadStepPressures(int ls) { if (ls >= 1 && nStages > 1) Balance(); }
        public void ACI_BalanceInterstageFlowRoutine() { Balance(); }

        public void ACI_SetupUnit()
        {
            for (int c = 1; c <= nCyls; c++)
            {
                // Displacement per stroke in ft³ is the net area (bore minus rod) times stroke
                // over 1728. Bore 10 in, no rod and a 6 in stroke give 78.54 × 6 / 1728 ≈ 0.273.
                he[c, 144] = Math.PI / 4 * (he[c, 18] * he[c, 18] - he[c, 19] * he[c, 19]) * stroke / 1728;
                ce[c, 144] = Math.PI / 4 * (ce[c, 18] * ce[c, 18] - ce[c, 19] * ce[c, 19]) * stroke / 1728;
            }
            // Gas data are set up only while the stage 1 molecular weight is still zero.
            if (mw[1] == 0) SetupGasAll();
        }

        /// <summary>
        /// Column 132 gets the displacement-weighted clearance of the stage's active ends and
        /// column 133 their total displacement. Two ends of equal displacement at 15 % and 25 %
        /// give 20 %. A stage without active ends gets 0.
        /// </summary>
        public void ACI_DetermineEffectiveClearancePerStage(bool unused)
        {
            for (int s = 1; s <= nStages; s++)
            {
                double v = 0, vc = 0;
                for (int c = 1; c <= nCyls; c++)
                    if (cylStage[c] == s)
                        for (int e = 0; e < 2; e++)
                        {
                            var a = e == 0 ? he : ce;
                            double pd = Math.PI / 4 * (a[c, 18] * a[c, 18] - a[c, 19] * a[c, 19]) * stroke / 1728;
                            if (a[c, 18] <= 0 || a[c, 20] == 0) continue;
                            v += pd; vc += pd * a[c, 10] / 100;
                        }
                stg[s, 132] = v > 0 ? vc / v : 0;
                stg[s, 133] = v;
            }
        }

        /// <summary>Equal-ratio split of the interstage pressures between Ps1 and PdN.</summary>
        void SplitInterstage()
        {
            double p1 = Abs(stg[1, 1]), pn = Abs(stg[nStages, 2]);
            for (int s = 1; s < nStages; s++)
            {
                // Each interstage pressure follows a geometric series: Ps1 100 psia and PdN 900
                // psia in two stages give 300 psia. The next suction is that pressure less the
                // cooler drop.
                double p = p1 * Math.Pow(pn / p1, (double)s / nStages);
                stg[s, 2] = p - atmPress;
                stg[s + 1, 1] = p - atmPress - coolerDrop[s];
            }
        }

        /// <summary>Balances each interstage pressure so that stage s delivers what stage s+1 takes (plus side streams).</summary>
        void Balance()
        {
            // Single-stage units, `skipBalance` and user-point mode keep the given pressures.
            if (nStages < 2 || skipBalance || userPointMode) return;
            // Units with three or more stages sweep four times, since moving one interstage
            // pressure changes the flows on both sides of it; two-stage units sweep once.
            for (int sweep = 0; sweep < (nStages > 2 ? 4 : 1); sweep++)
                for (int s = 1; s < nStages; s++)
                {
                    // A fixed interstage pressure is applied directly only in `special2StageMode`
                    // 1.
                    if (fixedInterPsig[s] != 0 && special2StageMode == 1) { SetInter(s, fixedInterPsig[s]); continue; }
                    // The search stays 0.1 psi above the stage's own suction and 0.1 psi below the
                    // next discharge plus the cooler drop. An empty range flags a bad point and
                    // leaves this interstage unchanged.
                    double lo = stg[s, 1] + 0.1, hi = stg[s + 1, 2] + coolerDrop[s] - 0.1;
                    if (hi <= lo) { errors |= ErrBadPoint; continue; }
                    // The search starts from the current pressure, clamped into range. The
                    // tolerance grows with the stage flow from the last stored calculation.
                    double p0 = Math.Max(lo, Math.Min(hi, stg[s, 2])), f0 = Mismatch(s, p0), tol = 1e-5 * (1 + stageFlow[s]);
                    if (Math.Abs(f0) < tol) continue;
                    // A positive mismatch means stage s delivers more than stage s+1 takes, so the
                    // root lies at a higher pressure. The step starts at 2 psi or 3 % of absolute
                    // pressure, whichever is larger, and doubles until the sign changes or a bound
                    // is reached.
                    double flo, fhi, step = Math.Max(2, 0.03 * Abs(p0));
                    if (f0 > 0) { flo = f0; lo = p0; double p = Math.Min(hi, p0 + step); fhi = p < hi ? Mismatch(s, p) : Mismatch(s, hi); while (fhi > 0 && p < hi) { lo = p; flo = fhi; p = Math.Min(hi, p + (step *= 2)); fhi = Mismatch(s, p); } hi = p; }
                    else { fhi = f0; hi = p0; double p = Math.Max(lo, p0 - step); flo = Mismatch(s, p); while (flo < 0 && p > lo) { hi = p; fhi = flo; p = Math.Max(lo, p - (step *= 2)); flo = Mismatch(s, p); } lo = p; }
                    // Still short at the lowest allowed pressure: that pressure is kept and
                    // throttling is flagged.
                    if (flo <= 0) { SetInter(s, lo); errors |= ErrThrottle; continue; }
                    // Still in surplus at the highest allowed pressure: that pressure is kept and
                    // the point is flagged invalid.
                    if (fhi >= 0) { SetInter(s, hi); errors |= ErrBadPoint; continue; }
                    // Regula falsi on the bracket. When the same end moves twice in a row, the
                    // function value kept at the other end is halved to avoid a stalled endpoint.
                    // The loop stops at the tolerance, after 40 iterations, or when the bracket is
                    // narrower than 0.02 psi.
                    int side = 0;
                    for (int it = 0; it < 40; it++)
                    {
                        double p = (lo * fhi - hi * flo) / (fhi - flo), f = Mismatch(s, p);
                        if (Math.Abs(f) < tol) { lo = hi = p; break; }
                        if (f > 0) { lo = p; flo = f; if (side == 1) fhi /= 2; side = 1; }
                        else { hi = p; fhi = f; if (side == -1) flo /= 2; side = -1; }
                        if (hi - lo < 0.02) break;
                    }
                    // Sets the midpoint of the final bracket, which is the root itself when the
                    // tolerance was met.
                    SetInter(s, (lo + hi) / 2);
                }
        }

        /// <summary>
        /// The next stage's suction is always set with the discharge, less the cooler drop.
        /// </summary>
        void SetInter(int s, double pdG) { stg[s, 2] = pdG; stg[s + 1, 1] = pdG - coolerDrop[s]; }

        /// <summary>
        /// Leaves the trial pressure in place and overwrites both stages' end power and Td columns
        /// as a side effect; the result is positive when stage s delivers a surplus.
        /// </summary>
        double Mismatch(int s, double pdG)
        {
            SetInter(s, pdG);
            double q1 = StageCalc(s, false), q2 = StageCalc(s + 1, false);
            return q1 + stg[s, 129] - stg[s, 130] - q2;
        }

        /// <summary>Suction temperature of a stage, R: the set value, or the previous stage's Td when no cooler follows it.</summary>
        double StageTs(int s) => (s > 1 && coolerOutF[s - 1] >= NoData && stg[s - 1, 23] > 0 ? stg[s - 1, 23] : stg[s, 3] + 459.67);

        /// <summary>Computes every end of stage s at the stage's pressures; returns the stage flow in MMscfd.</summary>
        double StageCalc(int s, bool store)
        {
            // Flange suction is the line pressure less the line drop, floored at 1 psia; flange
            // discharge adds the discharge line drop.
            double p1 = Math.Max(1, Abs(stg[s, 1]) - LineDrop(s, stg[s, 1])), p2 = Abs(stg[s, 2]) + dischLineDrop[s];
            double ts = StageTs(s);
            // A rough Td estimate, used only to choose the mean temperature at which k is
            // evaluated.
            double tdGuess = ts * Math.Pow(Math.Max(1, p2 / p1), 0.2);
            double k = K(s, (ts + tdGuess) / 2), zs1 = Z(s, p1, ts);
            double flow = 0, hp = 0, tdSum = 0;
            for (int c = 1; c <= nCyls; c++)
            {
                if (cylStage[c] != s || cylOmitted[c]) continue;
                for (int e = 0; e < 2; e++)
                {
                    var a = e == 0 ? he : ce;
                    // Ends with no bore or with clearance -1 are skipped.
                    if (a[c, 18] <= 0 || a[c, 10] < 0) continue;
                    double q = EndCalc(c, e, a, s, p1, p2, ts, k, zs1, store);
                    // Td is weighted by each end's flow and divided by the stage flow afterwards.
                    flow += q; tdSum += q * a[c, 137];
                    // Gas and valve power are scaled by `hpAdj`; parasitic power of deactivated
                    // ends is not.
                    hp += (a[c, 130] + a[c, 132]) * hpAdj + a[c, 131];
                }
            }
            if (store)
            {
                // With no flow, Td falls back to the isentropic value at the flange ratio.
                double zs = zs1, td = flow > 0 ? tdSum / flow : ts * Math.Pow(Math.Max(1, p2 / p1), (k - 1) / k);
                // Column 3 is rewritten from `ts`, so after an uncooled stage it shows the
                // previous stage's Td.
                stg[s, 3] = ts - 459.67; stg[s, 5] = zs; stg[s, 6] = Z(s, p2, td); stg[s, 7] = k; stg[s, 8] = p2 / p1;
                stg[s, 12] = flow; stg[s, 22] = p2; stg[s, 26] = p1; stg[s, 23] = stg[s, 142] = td; stg[s, 118] = 1 / k;
                stg[s, 119] = stg[s, 124] = stg[s, 125] = 1; stg[s, 120] = FlowFactor; stg[s, 121] = hp;
                stg[s, 127] = Abs(stg[s, 1]); stg[s, 128] = Abs(stg[s, 2]);
                stageFlow[s] = flow;
                if (zs <= 0) errors |= 64 | ErrBadPoint;
                if (p2 / p1 < absMinRatio) errors |= ErrLowRatio;
                if (absMaxRatio > 0 && p2 / p1 > absMaxRatio) errors |= ErrHighRatio;
                // The last stage checks `maxCoolerFlow[0]`; every other stage checks its own
                // index.
                int cool = s == nStages ? 0 : s;
                if (maxCoolerFlow[cool] > 0 && flow > maxCoolerFlow[cool]) errors |= 16777216;
            }
            else if (s < nStages && coolerOutF[s] >= NoData)
                stg[s, 23] = flow > 0 ? tdSum / flow : ts * Math.Pow(Math.Max(1, p2 / p1), (k - 1) / k);
            return flow;
        }

        /// <summary>
        /// Uses the cylinder's efficiency when it is positive and not 1, else the unit value if
        /// positive, else 1.
        /// </summary>
        double MechEff(int c) => mechEffCyl[c] > 0 && mechEffCyl[c] != 1 ? mechEffCyl[c] : (mechEff > 0 ? mechEff : 1);

        /// <summary>One cylinder end between flange pressures p1/p2 (psia) at ts (R): fills its columns (power at the shaft, i.e. over the mechanical efficiency) and returns its MMscfd.</summary>
        double EndCalc(int c, int e, double[,] a, int s, double p1, double p2, double ts, double k, double zs1, bool store)
        {
            double area = Math.PI / 4 * (a[c, 18] * a[c, 18] - a[c, 19] * a[c, 19]);
            double pd = area * stroke / 1728, clr = a[c, 10] / 100;
            bool active = a[c, 20] != 0;
            // 1.23 times the square of mean piston speed: a 6 in stroke at 1200 rpm moves 1 ft per
            // revolution, 20 ft/s, so vp2 = 492.
            double vp2 = 1.23 * Math.Pow(2 * stroke / 12 * rpm / 60, 2);
            // Suction density in lbm/ft³ from the real-gas law; a nonpositive Z is treated as 1.
            double rho1 = p1 * 144 * mw[s] / ((zs1 > 0 ? zs1 : 1) * RU * ts);
            // The suction valve drop uses the active or deactivated resistance with valve area
            // column 25 or 27, plus the fractional drop into the end; the result is floored at
            // half the flange pressure.
            double dPs = ValveDrop(a[c, active ? 139 : 140], rho1, vp2, area, a[c, active ? 25 : 27]) + dropIn[c, e] * p1;
            double p1v = Math.Max(0.5 * p1, p1 - dPs);
            double flow = 0, hpGas = 0, hpValve = 0, hpPar = 0, td = ts, p2v = p1v, zs = zs1, zd = zs1, r = 1, ves = 0, ved = 0, vesG = 0, vedG = 0;
            // Per-minute multiplier: rpm times the non-lube and flow factors.
            double nl = nonLube[c] > 0 ? nonLube[c] : 1, scale = rpm * nl * flowAdj;
            if (active)
            {
                // Discharge density is estimated by isentropic compression of the suction density.
                double rho2 = rho1 * Math.Pow(Math.Max(1, p2 / p1), 1 / k);
                p2v = p2 + ValveDrop(a[c, 141], rho2, vp2, area, a[c, 26]) + dropOut[c, e] * p2;
                r = Math.Max(1, p2v / p1v);
                double ex = (k - 1) / k;
                td = ts * Math.Pow(r, ex);
                zs = Z(s, p1v, ts); zd = Z(s, p2v, td);
                if (userPointMode) { if (userZs[s] > 0) zs = userZs[s]; if (userZd[s] > 0) zd = userZd[s]; if (userTdR[s] > 0) td = userTdR[s]; }
                if (zs <= 0 || zd <= 0) { errors |= 64 | ErrBadPoint; zs = zd = 1; }
                // Re-expansion volume ratio. With clearance 0.2, ratio 3, k 1.25 and zs/zd 1,
                // 3^0.8 ≈ 2.408, giving vesG ≈ 1 − 0.2 × 1.408 ≈ 0.718.
                double rk = Math.Pow(r, 1 / k) * zs / zd;
                vesG = 1 - clr * (zs / zd * Math.Pow(r, 1 / k) - 1);
                // Column 22 is subtracted from the suction efficiency.
                ves = vesG - a[c, 22];
                vedG = vesG / rk; ved = ves / rk;
                // A nonpositive suction efficiency means no flow through the end. It is flagged as
                // blank-off only in stored runs.
                if (ves <= 0) { if (store) errors |= 16384; ves = ved = 0; vesG = Math.Max(0, vesG); vedG = Math.Max(0, vedG); }
                // Standard cubic feet per stroke, corrected from suction to base pressure,
                // temperature and Z.
                flow = ves * pd * (p1v / basePsia) * (baseR / ts) * (zBase[s] / zs);
                double zf = (zs + zd) / (2 * zs), rf = Math.Max(1, p2 / p1), inducted = vesG * pd * scale;
                double qf = inducted * p1v / p1;
                // Gas power uses the flange ratio and pressure. Valve power is the extra needed at
                // the in-cylinder ratio, floored at zero. Both are then divided by the mechanical
                // efficiency.
                hpGas = 144 * p1 * qf / 33000 / ex * (Math.Pow(rf, ex) - 1) * zf;
                hpValve = Math.Max(0, 144 * p1v * inducted / 33000 / ex * (Math.Pow(r, ex) - 1) * zf - hpGas) / MechEff(c);
                hpGas /= MechEff(c);
                if (store)
                {
                    // Column 24 is the discharge pressure limit (gauge) and column 33 the Td limit
                    // (°F). Exceeding 95 % of a limit sets the warning bit instead of the error
                    // bit.
                    if (a[c, 24] > 0 && p2 - atmPress > a[c, 24]) errors |= 1; else if (a[c, 24] > 0 && p2 - atmPress > 0.95 * a[c, 24]) warnings |= 1;
                    if (a[c, 33] > 0 && td - 459.67 > a[c, 33]) errors |= 2; else if (a[c, 33] > 0 && td - 459.67 > 0.95 * a[c, 33]) warnings |= 2;
                    if (ves < minVE || ved < minVEd) errors |= 16;
                }
            }
            else hpPar = 2 * dPs * 144 * pd * rpm / 33000;
            if (store)
            {
                a[c, 1] = p1 - atmPress; a[c, 2] = p2 - atmPress; a[c, 3] = ts - 459.67; a[c, 4] = td - 459.67;
                a[c, 5] = zs; a[c, 6] = zd; a[c, 7] = ves * 100; a[c, 8] = ved * 100; a[c, 135] = vedG; a[c, 136] = vesG; a[c, 137] = td;
                a[c, 130] = hpGas; a[c, 131] = hpPar; a[c, 132] = hpValve; a[c, 134] = flow; a[c, 144] = pd; a[c, 145] = r; a[c, 146] = zs / zd;
                // The in-cylinder pressures and k are kept for `ThrowCalc`.
                pSuctV[c, e] = p1v; pDischV[c, e] = p2v; kEnd[c, e] = k;
            }
            else { a[c, 130] = hpGas; a[c, 131] = hpPar; a[c, 132] = hpValve; a[c, 137] = td; }
            // Scf per revolution times the per-minute scale times FlowFactor gives MMscfd.
            return flow * scale * FlowFactor;
        }

        /// <summary>Valve pressure drop, psi: K * rho * u^2 / 2g with u the mean-square gas velocity through the valve area.</summary>
        static double ValveDrop(double kRes, double rho, double vPiston2, double pistonArea, double valveArea)
        {
            // No resistance or no valve area means no drop.
            if (kRes <= 0 || valveArea <= 0) return 0;
            double ratio = pistonArea / valveArea;
            // Gas velocity through the valve is the piston velocity times the area ratio; dividing
            // by 144 turns lbf/ft² into psi.
            return kRes * rho * vPiston2 * ratio * ratio / (2 * G) / 144;
        }

        public void ACI_CalcSinglePoint(int ls, bool interactive, bool full)
        {
            // With no stages the BHP is marked missing and the point invalid.
            if (nStages < 1) { unitBHP = Missing; errors |= ErrBadPoint; return; }
            Balance();
            double flow1 = 0, bhp = 0;
            // Stage 1 flow becomes the unit flow.
            for (int s = 1; s <= nStages; s++) { double q = StageCalc(s, true); if (s == 1) flow1 = q; }
            for (int c = 1; c <= MaxCyl; c++)
                bhpCyl[c] = c > nCyls ? 0 : (he[c, 130] + he[c, 132] + ce[c, 130] + ce[c, 132]) * hpAdj + he[c, 131] + ce[c, 131];
            // Omitted cylinders and cylinders without a valid stage are left out of the unit BHP.
            for (int c = 1; c <= nCyls; c++) if (!cylOmitted[c] && cylStage[c] >= 1 && cylStage[c] <= nStages) bhp += bhpCyl[c];
            // Throws run after the cylinder powers because `ThrowCalc` sums `bhpCyl`.
            for (int t = 1; t <= nThrows; t++) ThrowCalc(t);
            // Friction scales as (rpm/ratedRPM)^auxExp, and the fixed auxiliary load is added to
            // it.
            bhp += fixedAux + friction * (ratedRPM > 0 ? Math.Pow(rpm / ratedRPM, auxExp) : 1);
            bool invalid = flow1 <= 0;
            // Any stage whose absolute discharge is not above its suction, or whose Zs is not
            // positive, invalidates the point.
            for (int s = 1; s <= nStages; s++) invalid |= stg[s, 22] <= stg[s, 26] || stg[s, 5] <= 0;
            if (invalid) errors |= ErrBadPoint;
            unitBHP = invalid ? Missing : bhp; unitFlow = flow1;
            // A quadratic in the computed BHP; 0 when all three coefficients are zero.
            fuelRate = fuelA0 == 0 && fuelA1 == 0 && fuelA2 == 0 ? 0 : fuelA0 + fuelA1 * bhp + fuelA2 * bhp * bhp;
            // Error bits outside `userFilter` are cleared last; warnings are not filtered.
            errors &= userFilter;
        }

        /// <summary>Gas and combined rod loads and crosshead pin reversal of a throw.</summary>
        void ThrowCalc(int t)
        {
            // Clears the result columns; column 28 is kept.
            for (int col = 24; col <= 30; col++) if (col != 28) thr[t, col] = 0;
            thr[t, 108] = thr[t, 109] = thr[t, 110] = thr[t, 141] = thr[t, 145] = 0;
            throwPassed[t] = 'P';
            if (throwBlank[t]) return;
            // The cylinder numbers come from columns 128 and 133; out-of-range values fall back to
            // the throw's own number, or 0 when that exceeds the cylinder count.
            int ch = (int)thr[t, 128], cc = (int)thr[t, 133];
            if (ch < 1 || ch > nCyls) ch = t <= nCyls ? t : 0;
            if (cc < 1 || cc > nCyls) cc = t <= nCyls ? t : 0;
            var h = EndState(ch, 0); var k = EndState(cc, 1);
            // Gas rod loads in both directions: head-end discharge force against crank-end suction
            // force, and the reverse. Both use gauge pressure times net area.
            thr[t, 24] = (h.pd - atmPress) * h.area - (k.ps - atmPress) * k.area;
            thr[t, 27] = (k.pd - atmPress) * k.area - (h.ps - atmPress) * h.area;
            if (thr[t, 22] > 0.01) { thr[t, 29] = thr[t, 24]; thr[t, 30] = thr[t, 27]; }
            // Columns 11 and 12 are the gas-load limits for the two directions. A value above 95 %
            // of a limit only warns.
            if ((thr[t, 11] > 0 && thr[t, 24] > thr[t, 11]) || (thr[t, 12] > 0 && thr[t, 27] > thr[t, 12])) { errors |= 4; throwPassed[t] = 'M'; }
            else if ((thr[t, 11] > 0 && thr[t, 24] > 0.95 * thr[t, 11]) || (thr[t, 12] > 0 && thr[t, 27] > 0.95 * thr[t, 12])) warnings |= 4;
            thr[t, 141] = bhpCyl[ch] + (cc != ch ? bhpCyl[cc] : 0);
            // Column 145 gets the larger in-cylinder ratio of the two ends.
            thr[t, 145] = Math.Max(he[ch, 145], ce[cc, 145]);
            if (bhpPerThrow > 0 && bhpPerThrow < NoData && thr[t, 141] > bhpPerThrow) errors |= 2097152;
            // Combined loads need a positive stroke and connecting-rod length.
            if (stroke <= 0 || conRod <= 0) return;
            double R = conRod / stroke, lam = stroke / 2 / conRod, w = rpm * Math.PI / 30;
            // Inertia amplitude: reciprocating weight (column 23) over g, times crank radius in
            // feet, times ω².
            double inert = thr[t, 23] / G * (stroke / 24) * w * w;
            // The sampling step is kept between 1° and 10°.
            double maxC = 0, maxT = 0; int degC = 0, degT = 0, step = Math.Max(1, Math.Min(10, pinRevDeg));
            // Tables are rebuilt only when the rod ratio changes. kinX is piston travel as a
            // fraction of stroke, 0 at 0° and 1 at 180°; kinA is cosθ + λcos2θ.
            if (kinR != R) { kinR = R; for (int d = 0; d < 360; d++) { double th = d * Math.PI / 180, sn = Math.Sin(th); kinX[d] = 0.5 + R - 0.5 * Math.Cos(th) - Math.Sqrt(R * R - 0.25 * sn * sn); kinA[d] = Math.Cos(th) + lam * Math.Cos(2 * th); } }
            for (int deg = 0; deg < 360; deg += step)
            {
                // Combined load is the card gas force minus inertia; degrees with f ≥ 0 count as
                // compression, the rest as tension.
                double f = (CardP(h, kinX[deg], deg, true) - atmPress) * h.area - (CardP(k, kinX[deg], deg, false) - atmPress) * k.area - inert * kinA[deg];
                if (f >= 0) { degC += step; maxC = Math.Max(maxC, f); } else { degT += step; maxT = Math.Max(maxT, -f); }
            }
            thr[t, 25] = maxC; thr[t, 26] = maxT;
            if ((nrlComp[t] > 0 && maxC > nrlComp[t]) || (nrlTens[t] > 0 && maxT > nrlTens[t])) { errors |= 8; throwPassed[t] = 'M'; }
            // Pin reversal is checked only when a reciprocating weight is given.
            if (thr[t, 23] <= 0.01) return;
            thr[t, 108] = degC; thr[t, 109] = degT;
            double big = Math.Max(maxC, maxT);
            // Ratio of the smaller peak to the larger; 0 when both are zero.
            thr[t, 110] = big > 0 ? Math.Min(maxC, maxT) / big : 0;
            // Too few degrees on either side gives 'X'. Otherwise, a ratio below `minOppForce`
            // percent gives 'F'. The 3 % rule is flagged separately.
            if (Math.Min(degC, degT) < minRevDeg) { throwPassed[t] = 'X'; errors |= 1024; }
            else if (thr[t, 110] * 100 < minOppForce) { throwPassed[t] = 'F'; errors |= 2048; }
            if (thr[t, 110] < 0.03) errors |= 4096;
        }

        /// <summary>
        /// -1 forces the tables to be built on the first call.
        /// </summary>
        double kinR = -1;
        readonly double[] kinX = new double[360], kinA = new double[360];

        /// <summary>
        /// Pressures are in psia; ve and vc are cylinder volumes as fractions of the swept volume.
        /// </summary>
        struct EndSt { public double area, ps, pd, clr, k, ve, vc; public bool active; }

        EndSt EndState(int c, int e)
        {
            // Missing ends stay at atmospheric pressure, so they add no gauge force.
            var st = new EndSt { ps = atmPress, pd = atmPress, k = 1.3 };
            if (c < 1) return st;
            var a = e == 0 ? he : ce;
            if (a[c, 18] <= 0 || a[c, 10] < 0 || cylOmitted[c]) return st;
            st.area = Math.PI / 4 * (a[c, 18] * a[c, 18] - a[c, 19] * a[c, 19]);
            st.active = a[c, 20] != 0;
            // When no valve pressure was saved, the stored gauge suction is used.
            st.ps = pSuctV[c, e] > 0 ? pSuctV[c, e] : a[c, 1] + atmPress;
            // A deactivated end gives a flat card at suction pressure.
            st.pd = st.active ? pDischV[c, e] : st.ps;
            // The floor keeps the clearance above zero for the power laws; k defaults to 1.3.
            st.clr = Math.Max(1e-4, a[c, 10] / 100); st.k = kEnd[c, e] > 1 ? kEnd[c, e] : 1.3;
            // ve is where re-expansion falls to suction and vc is where compression reaches
            // discharge. Clearance 0.2, ratio 3 and k 1.25 give ve ≈ 0.482 and vc ≈ 0.498.
            st.ve = st.clr * Math.Pow(st.pd / st.ps, 1 / st.k); st.vc = (st.clr + 1) * Math.Pow(st.ps / st.pd, 1 / st.k);
            return st;
        }

        /// <summary>Ideal card pressure (psia) of an end at piston position x (0 at head-end dead centre) and crank angle.</summary>
        static double CardP(EndSt s, double x, int deg, bool headEnd)
        {
            if (!s.active) return s.ps;
            // Head-end volume grows with x; crank-end volume shrinks.
            double v = headEnd ? s.clr + x : s.clr + 1 - x;
            // The head end takes in gas during the first half turn and the crank end during the
            // second.
            bool expanding = headEnd ? deg < 180 : deg >= 180;
            // Polytropic re-expansion from discharge until volume ve, then suction pressure.
            if (expanding) return v >= s.ve ? s.ps : s.pd * Math.Pow(s.clr / v, s.k);
            // Polytropic compression from suction until volume vc, then discharge pressure.
            return v <= s.vc ? s.pd : s.ps * Math.Pow((s.clr + 1) / v, s.k);
        }
    }
}
