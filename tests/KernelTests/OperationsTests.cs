/*
 * Tests of offline safe ranges, live pressure handling, rod-load curves, user-point mode and
 * humidity, each starting from MapsTests.LoadExample. The local Point helper clears the error
 * flags and then runs the same clearances, conditions, pressures and calculation sequence as
 * KernelTests but leaves the speed and later-stage temperatures as they are, so each point's flags
 * stand alone. The rod-load test rebuilds gas and inertia forces from the pressure-volume data and
 * the throw's geometry and compares their peaks with the kernel's own throw values.
 */
using System;
using eRCM_Kernel;
using Xunit;

namespace KernelTests
{
    public class OperationsTests
    {
        static void Point(eRCM_KernelControl k, int ls, double ps, double pd)
        {
            k.ACI_SetErrorsFound(0);
            k.ACI_ImplementLoadStepClrs(ls);
            k.ACI_ChangeOperatingConditionsTs1Ps1PdN(80, ps, pd);
            k.ACI_ImplementLoadStepPressures(ls);
            k.ACI_CalcSinglePoint(ls, true, true);
        }

        [Fact]
        public void OfflineSafeRangesPassNoLimitAtTheirEdges()
        {
            var k = MapsTests.LoadExample();
            k.CurrentLoadStep = 1;
            // Offline safety calculations are switched on only around the search and off again
            // before the corner points are run.
            k.SetAllowOfflineSafetyCalcs(1);
            k.FindOfflineSafePressureLimits();
            // Each row holds one stage's suction min, suction max, discharge min and discharge
            // max.
            double[,] rect = { { k.OfflineMinSafePs1, k.OfflineMaxSafePs1, k.OfflineMinSafePd1, k.OfflineMaxSafePd1 }, { k.OfflineMinSafePs2, k.OfflineMaxSafePs2, k.OfflineMinSafePd2, k.OfflineMaxSafePd2 } };
            k.SetAllowOfflineSafetyCalcs(0);
            for (int a = 0; a < 2; a++)
            {
                Assert.True(rect[a, 0] <= 60 && rect[a, 1] >= 60 && rect[a, 2] <= 600 && rect[a, 3] >= 600);
                Assert.True(rect[a, 1] > rect[a, 0] && rect[a, 3] > rect[a, 2]);
                // i picks a suction edge (columns 0 and 1) and j a discharge edge (columns 2 and
                // 3), giving four corner points per stage.
                for (int i = 0; i < 2; i++)
                    for (int j = 2; j < 4; j++)
                    {
                        Point(k, 1, rect[a, i], rect[a, j]);
                        Assert.Equal(0UL, k.ACI_ErrorsFound);
                        Assert.True(k.ACI_SinglePointUnitBHP <= k.ACI_FrameMaxAllowedBHP);
                    }
            }
        }

        [Fact]
        public void LivePressuresGiveTheApparentLoadStep()
        {
            var k = MapsTests.LoadExample();
            // Running step 2 first gives the interstage pressure that a step 2 unit would show at
            // 60/600.
            Point(k, 2, 60, 600);
            double inter = k.StageInfo(1, 2);
            k.SetForceLivePressures(0);
            k.SetLiveStageSuctPress(1, 60);
            k.SetLiveStageDischPress(1, inter);
            k.SetLiveStageDischPress(2, 600);
            k.ProcessLivePressures();
            Assert.Equal(1, k.GetLivePressuresBeingUsed);
            // Live pressures that match the step 2 point make the kernel treat step 2 as the
            // apparent load step and keep that interstage value.
            Assert.Equal(2, k.GetLivePressuresApparentLS);
            Assert.Equal(inter, k.StageInfo(1, 2), 3);
            Assert.True(k.ACI_SinglePointUnitBHP > 0);
        }

        [Fact]
        public void ImplausibleLivePressuresAreNotUsed()
        {
            var k = MapsTests.LoadExample();
            k.SetLiveStageSuctPress(1, 60);
            // An interstage of 590 next to a 600 discharge is the case this test expects the
            // kernel to reject, so neither the pressures nor an apparent step are used.
            k.SetLiveStageDischPress(1, 590);
            k.SetLiveStageDischPress(2, 600);
            k.ProcessLivePressures();
            Assert.Equal(0, k.GetLivePressuresBeingUsed);
            Assert.Equal(0, k.GetLivePressuresApparentLS);
        }

        [Fact]
        public void RodLoadCurveOver360DegreesPeaksAtTheThrowsRodLoads()
        {
            var k = MapsTests.LoadExample();
            k.ACI_SetThrowToGraph(1);
            Point(k, 1, 60, 600);
            int c = k.ACI_CylinderToGraph;
            // Head-end area comes from the bore alone; crank-end area subtracts the value at index
            // 19 squared, which the example sets to 2.5.
            double aHE = Math.PI / 4 * Math.Pow(k.HECylinderInfo(c, 18), 2), aCE = Math.PI / 4 * (Math.Pow(k.CECylinderInfo(c, 18), 2) - Math.Pow(k.CECylinderInfo(c, 19), 2));
            // r is half the stroke, w is rpm × π/30 in rad/s, and m converts the throw's value at
            // index 23 from lb to slugs (÷32.174) and r from inches to feet, giving the inertia
            // force amplitude.
            double r = k.ACI_FrameStroke / 2, w = k.ACI_CurrentRPM * Math.PI / 30, m = k.ThrowInfo(1, 23) / 32.174 * r / 12 * w * w;
            double gasMax = 0, comp = 0, tens = 0;
            float pHE = 0, pCE = 0;
            for (int n = 0; n < 360; n += 2)
            {
                k.RetrievePVData(n, ref pHE, ref pCE);
                // The inertia term includes the second harmonic r/L·cos 2θ; compression is the
                // largest positive net force and tension the largest negative one.
                double th = n * Math.PI / 180, gas = pHE * aHE - pCE * aCE, f = gas - m * (Math.Cos(th) + r / k.ACI_FrameConnRodLength * Math.Cos(2 * th));
                gasMax = Math.Max(gasMax, gas); comp = Math.Max(comp, f); tens = Math.Max(tens, -f);
            }
            // Sampling every 2 degrees can miss the true peak, so each comparison allows 0.5 % of
            // the computed value.
            Assert.Equal(k.ThrowInfo(1, 24), gasMax, 0.005 * gasMax);
            Assert.Equal(k.ThrowInfo(1, 25), comp, 0.005 * comp);
            Assert.Equal(k.ThrowInfo(1, 26), tens, 0.005 * tens);
        }

        [Fact]
        public void UserPointModeKeepsTheGivenInterstagePressure()
        {
            var k = MapsTests.LoadExample();
            k.ACI_SetInUserPointMode(true);
            // In user-point mode the 250 psi stage 1 discharge is kept; once the mode is off, the
            // solver balances the interstage again and moves it away from 250.
            k.ACI_ChangeDischPressG(250, 1, true);
            k.ACI_CalcSinglePoint(1, true, true);
            Assert.Equal(250, k.StageInfo(1, 2), 6);
            k.ACI_SetInUserPointMode(false);
            k.ACI_CalcSinglePoint(1, true, true);
            Assert.NotEqual(250, k.StageInfo(1, 2), 1);
        }
        [Fact]
        public void HumidityAddsWaterWhoseDewPointIsTheSuctionTemperatureAtSaturation()
        {
            var k = MapsTests.LoadExample();
            var dry = new float[32];
            // Only the first two of the 32 amount slots are filled, at 90 and 10.
            dry[0] = 90; dry[1] = 10;
            k.ProSim_SetWetCompoundAmounts(0, dry);
            k.ProSim_ACI_SetRelativeHumidity(0, 80, k.StageInfo(1, 1), 100);
            // At saturation the lowest suction temperature that stays free of liquids equals the
            // 80 F stage 1 suction temperature, within half a degree.
            Assert.Equal(80, k.StgMinTsLiquids_degF(1), 0.5);
            Assert.Equal(0, k.ProSim_FB_LiquidDropout(1));
            Assert.True(k.ProSim_GlobalMolecularWeight(0) > 0);
        }
    }
}
