/*
 * Turns a mole-fraction analysis into per-stage Peng-Robinson coefficients, and gives
 * compressibility and isentropic exponent from them. SetupGas normalises the analysis and mixes
 * each mapped component's critical constants into the stage arrays (sa0, sa1, bm, mw, cp60,
 * cpSlope). It then stores base Z, gravity and MW in stg. Z and K read only those arrays, so a
 * stage must be set up before they give gas-specific values. Until then bm is 0 and Z returns 1.
 */
using System;

namespace eRCM_Kernel
{
    /// <summary>Gas properties: Peng-Robinson (1976) with van der Waals mixing (kij = 0) on the components' critical constants.</summary>
    public partial class eRCM_KernelControl
    {
        // name, Tc (R), Pc (psia), acentric factor, MW, ideal Cp at 60 F (Btu/lb-F), relative Cp rise per F
        static readonly (string n, double tc, double pc, double w, double mw, double cp, double dcp)[] Comp =
        {
            ("C1", 343.0, 666.0, 0.0115, 16.043, 0.5271, 0.00075), ("N2", 227.2, 492.8, 0.0377, 28.013, 0.2484, 0.0001),
            ("CO2", 547.4, 1070.0, 0.2236, 44.010, 0.1991, 0.0005), ("C2", 549.6, 706.6, 0.0995, 30.070, 0.4097, 0.0010),
            ("C3", 665.6, 616.1, 0.1523, 44.097, 0.3885, 0.0011), ("H2O", 1164.8, 3200.1, 0.3449, 18.015, 0.4446, 0.0002),
            ("H2S", 672.1, 1300.0, 0.0942, 34.080, 0.2380, 0.0003), ("H2", 59.8, 188.6, -0.2160, 2.016, 3.4066, 0.00005),
            ("CO", 239.2, 507.5, 0.0482, 28.010, 0.2485, 0.0001), ("O2", 278.2, 731.4, 0.0222, 31.999, 0.2193, 0.0002),
            ("iC4", 734.1, 527.9, 0.1808, 58.123, 0.3872, 0.0011), ("nC4", 765.2, 550.6, 0.2002, 58.123, 0.3970, 0.0011),
            ("iC5", 828.7, 490.4, 0.2275, 72.150, 0.3827, 0.0011), ("nC5", 845.4, 488.8, 0.2515, 72.150, 0.3883, 0.0011),
            ("C6", 913.3, 436.9, 0.3013, 86.177, 0.3864, 0.0011), ("C7", 972.4, 396.8, 0.3495, 100.204, 0.3875, 0.0011),
            ("C8", 1023.9, 360.7, 0.3996, 114.231, 0.3876, 0.0011), ("C9", 1070.4, 330.7, 0.4435, 128.258, 0.3840, 0.0011),
            ("C10", 1111.7, 304.6, 0.4923, 142.285, 0.3835, 0.0011), ("He", 9.3, 33.2, -0.390, 4.003, 1.2400, 0),
            ("Ar", 271.3, 705.6, -0.0022, 39.948, 0.1253, 0), ("neoC5", 780.8, 464.0, 0.1964, 72.150, 0.3765, 0.0011),
            ("Ethylene", 508.3, 731.0, 0.0865, 28.054, 0.3622, 0.0010), ("Propene", 657.0, 667.0, 0.1400, 42.081, 0.3541, 0.0010),
            ("1-Butene", 755.3, 583.0, 0.1950, 56.108, 0.3548, 0.0010), ("i-Butene", 752.4, 580.0, 0.1900, 56.108, 0.3701, 0.0010),
            ("Acetylene", 555.4, 890.4, 0.1873, 26.038, 0.3966, 0.0005), ("Benzene", 1012.0, 710.4, 0.2100, 78.114, 0.2429, 0.0012),
            ("SO2", 775.5, 1143.0, 0.2451, 64.065, 0.1418, 0.0004), ("NH3", 729.8, 1636.0, 0.2526, 17.031, 0.5002, 0.0004),
            ("Air", 238.7, 547.0, 0.0, 28.963, 0.2400, 0.0001), ("Cl2", 750.0, 1157.0, 0.0688, 70.906, 0.1135, 0.0002),
            ("HCl", 584.2, 1205.0, 0.1332, 36.461, 0.1907, 0.0001), ("Ne", 79.9, 400.0, 0.0, 20.180, 0.2460, 0),
        };
        // analysis index -> Comp row, for gas method 2 (AGA8 order) and method 1
        static readonly int[] Map2 = { -1, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20 };
        /// <summary>
        /// Method-1 positions reach Comp in a different order: position 2 reads row 3 (C2) and
        /// position 32 reads row 5 (H2O). Map2 is the identity shifted by one over rows 0 to 20.
        /// </summary>
        static readonly int[] Map1 = { -1, 0, 3, 4, 11, 10, 13, 12, 21, 14, 15, 16, 22, 23, 24, 25, 26, 27, 8, 2, 6, 28, 29, 30, 7, 9, 1, 31, 19, 32, 20, 33, 5 };
        /// <summary>
        /// Gas constant in psia·ft³/(lbmol·R) for the equation of state, and in Btu/(lbmol·R) for
        /// Cp − Cv.
        /// </summary>
        const double Rgas = 10.7316, RBtu = 1.98588;

        // per stage: sqrt(a) = sa0 - sa1*sqrt(T), b, MW, Cp60 (molar) and its slope, base Z
        internal double[] sa0 = new double[MaxStg + 1], sa1 = new double[MaxStg + 1], bm = new double[MaxStg + 1], mw = new double[MaxStg + 1],
            cp60 = new double[MaxStg + 1], cpSlope = new double[MaxStg + 1], zBase = new double[MaxStg + 1];

        /// <summary>
        /// Only method 2 selects Map2; every other method value, the wet-gas method included, uses
        /// Map1.
        /// </summary>
        static int[] MapFor(int method) => method == 2 ? Map2 : Map1;
        /// <summary>
        /// Positions past the map, or index 0, get the fallback name "C" followed by the index.
        /// </summary>
        static string ComponentName(int method, int i) { var m = MapFor(method); return i < m.Length && m[i] >= 0 ? Comp[m[i]].n : "C" + i; }

        /// <summary>Sets up a stage's gas from an analysis (AGA8 component order, fractions or mole %).</summary>
        public void ACI_SetupAGA8(double[] analysis, int stage) { SetupGas(analysis, stage, 2); }

        internal void SetupGasAll()
        {
            for (int s = 1; s <= MaxStg; s++)
            {
                // Clamps the stage's analysis number into 1..Length−1, so 0 becomes 1 and, with
                // five entries, 9 becomes 4.
                int g = Math.Max(1, Math.Min(stageGas[s], gasAnalysis.Length - 1));
                // Row 0 of gasAnalysis is never used, so with a single entry no stage is set up.
                if (gasAnalysis.Length > 1) SetupGas(gasAnalysis[g], s, gasMethod == 2 ? 2 : 1);
            }
        }

        void SetupGas(double[] y, int s, int method)
        {
            if (y == null || s < 1 || s > MaxStg) return;
            var map = MapFor(method);
            double sum = 0;
            // Normalising by the sum of the mapped entries lets the input be fractions or mole
            // percent: 90 and 10 both give 0.9 and 0.1.
            for (int i = 1; i < Math.Min(y.Length, map.Length); i++) if (map[i] >= 0) sum += y[i];
            // An empty or all-zero analysis leaves the stage's previous coefficients in place.
            if (sum <= 0) return;
            double a0 = 0, a1 = 0, b = 0, m = 0, cp = 0, dcp = 0;
            for (int i = 1; i < Math.Min(y.Length, map.Length); i++)
            {
                if (map[i] < 0 || y[i] <= 0) continue;
                var c = Comp[map[i]];
                double x = y[i] / sum;
                // Square root of the component's a at its critical point.
                double sac = Math.Sqrt(0.45724 * Rgas * Rgas * c.tc * c.tc / c.pc);
                double k = 0.37464 + 1.54226 * c.w - 0.26992 * c.w * c.w;
                // With sqrt(alpha) = 1 + k(1 − sqrt(T/Tc)), each sqrt(a_i) is linear in sqrt(T).
                // The kij = 0 mix, sqrt(a) = Σ x·sqrt(a_i), therefore needs only these two sums
                // for any temperature.
                a0 += x * sac * (1 + k);
                a1 += x * sac * k / Math.Sqrt(c.tc);
                b += x * 0.07780 * Rgas * c.tc / c.pc;
                m += x * c.mw;
                // Mass Cp times MW gives molar Cp in Btu/(lbmol·F).
                cp += x * c.mw * c.cp;
                // The relative rise is scaled by molar Cp so that K can add cpSlope·(T − 60 F)
                // directly.
                dcp += x * c.mw * c.cp * c.dcp;
            }
            sa0[s] = a0; sa1[s] = a1; bm[s] = b; mw[s] = m; cp60[s] = cp; cpSlope[s] = dcp;
            // Must follow the stores above, because Z reads the stage arrays.
            zBase[s] = Z(s, basePsia, baseR);
            // Gravity is MW over 28.9625, the MW of air.
            stg[s, 15] = zBase[s]; stg[s, 16] = m / 28.9625; stg[s, 17] = m;
        }

        /// <summary>Vapour compressibility of stage s's gas at psia and R; 0 when there is no root.</summary>
        internal double Z(int s, double p, double t)
        {
            if (bm[s] <= 0 || p <= 0 || t <= 0) return 1;
            double sa = sa0[s] - sa1[s] * Math.Sqrt(t);
            double A = sa * sa * p / (Rgas * Rgas * t * t), B = bm[s] * p / (Rgas * t);
            // Coefficients of the PR cubic Z³ − (1−B)Z² + (A − 3B² − 2B)Z − (AB − B² − B³) = 0.
            double c2 = -(1 - B), c1 = A - 3 * B * B - 2 * B, c0 = -(A * B - B * B - B * B * B);
            // Starting at or above 1 and above B makes Newton descend onto the largest, vapour
            // root.
            double z = Math.Max(1.0, B + 0.1);
            for (int it = 0; it < 50; it++)
            {
                double f = ((z + c2) * z + c1) * z + c0, d = (3 * z + 2 * c2) * z + c1;
                if (d <= 0) break;
                double dz = f / d;
                z -= dz;
                // A root is accepted only above B, since Z ≤ B would mean V ≤ b.
                if (Math.Abs(dz) < 1e-9) return z > B ? z : 0;
            }
            return 0;
        }

        /// <summary>Isentropic exponent of a stage: the file value, or Cp/Cv of the ideal gas at the mean temperature when dynamic.</summary>
        internal double K(int s, double tMeanR)
        {
            if (!dynK[s] && stg[s, 7] > 1) return stg[s, 7];
            double cp = cp60[s] + cpSlope[s] * (tMeanR - 519.67);
            // For the ideal gas Cv = Cp − R. Methane at 60 F has Cp ≈ 8.456, giving 8.456/6.470 ≈
            // 1.307. A Cp at or below R falls back to 1.3.
            return cp > RBtu ? cp / (cp - RBtu) : 1.3;
        }
    }
}
