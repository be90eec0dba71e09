using System;

namespace eRCM_Kernel
{
    public partial class eRCM_KernelControl
    {
        /// <summary>One cell of the ProSim thermo table for stage s's gas at psia and °R: Z, entropy (Btu/lb-R from 519.67 R
        /// and 14.696 psia, ideal gas plus the Peng-Robinson departure) and water dropout (% of the wet gas).</summary>
        public float[] ProSim_ThermoTableCell(int s, double psia, double degR)
        {
            if (s < 1 || s > MaxStg || psia <= 0 || degR <= 0 || mw[s] <= 0) return new float[3];
            double z = Z(s, psia, degR), B = bm[s] * psia / (Rgas * degR), r2 = Math.Sqrt(2);
            double dadT = -(sa0[s] - sa1[s] * Math.Sqrt(degR)) * sa1[s] / Math.Sqrt(degR);
            double sRes = z > B ? Math.Log(z - B) + dadT / (2 * r2 * bm[s] * Rgas) * Math.Log((z + (1 + r2) * B) / (z + (1 - r2) * B)) : 0;
            double sIg = (cp60[s] - cpSlope[s] * 519.67) * Math.Log(degR / 519.67) + cpSlope[s] * (degR - 519.67) - RBtu * Math.Log(psia / 14.696);
            double ySat = WaterPsat(degR - 459.67) / psia;
            double drop = wetH2O > ySat && ySat < 1 ? 100 * (wetH2O - ySat) / (1 - ySat) : 0;
            return new[] { (float)z, (float)((sIg + RBtu * sRes) / mw[s]), (float)drop };
        }
    }
}
