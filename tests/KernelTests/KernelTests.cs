/*
 * Tests that load a unit into eRCM_KernelControl, read its data back and check single-point
 * results against hand formulas and against one another. Example finds the sample unit file, Load
 * reads a file and requires an empty result string, and Point drives one operating point in a
 * fixed order: speed, load-step clearances, first-stage conditions, later-stage suction
 * temperatures, load-step pressures, then the calculation. Error flags on the kernel build up from
 * call to call, so tests clear them with ACI_SetErrorsFound(0) whenever they check a point on its
 * own.
 */
using System;
using System.IO;
using eRCM_Kernel;
using Xunit;

namespace KernelTests
{
    public class UnitAndPointTests
    {
        static string Example()
        {
            // Walks up from the test binary's folder, one parent at a time, until
            // ERCMViewer/src/Examples/ExampleUnit.rvf exists; the search fails only after it has
            // passed the root.
            for (var d = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory); d != null; d = d.Parent)
            {
                string p = Path.Combine(d.FullName, "ERCMViewer", "src", "Examples", "ExampleUnit.rvf");
                if (File.Exists(p)) return p;
            }
            throw new FileNotFoundException("ExampleUnit.rvf");
        }

        static eRCM_KernelControl Load(string path = null)
        {
            var k = new eRCM_KernelControl();
            // LoadViewerFile returns an empty string on success and a message otherwise (see the
            // rejection test), so the empty string is the pass condition.
            Assert.Equal("", k.LoadViewerFile(path ?? Example()));
            return k;
        }

        static void Point(eRCM_KernelControl k, int ls, double ps, double pd, double rpm = 1200)
        {
            k.ACI_ChangeSpeed(rpm);
            k.ACI_ImplementLoadStepClrs(ls);
            k.ACI_ChangeOperatingConditionsTs1Ps1PdN(80, ps, pd);
            // Stage 1 suction temperature comes from the call above; each later stage is set to
            // 120 F separately, starting at 2.
            for (int s = 2; s <= k.NumberOfStages; s++) k.ACI_ChangeSuctTempF(120, s, true);
            k.ACI_ImplementLoadStepPressures(ls);
            k.ACI_CalcSinglePoint(ls, true, true);
        }

        [Fact]
        public void LoadsTheExampleAndReadsItBack()
        {
            var k = Load();
            // A tuple compare checks all four counts in one assertion.
            Assert.Equal((2, 2, 2, 3), (k.NumberOfStages, k.NumberOfThrows, k.NumberOfCylinders, k.NumberOfLoadSteps));
            Assert.Equal("Example Station - Unit 1", k.UnitName);
            Assert.Equal(13.0, k.HECylinderInfo(1, (int)CEngine.CylinderInfo.CylBore), 6);
            Assert.Equal(2.5, k.CECylinderInfo(1, 19), 6);
            Assert.Equal(2, k.ACI_CylinderStage(2));
            Assert.Equal(40000, k.ThrowInfo(1, 11), 3);
            Assert.Equal(90, k.RangeInfo(1, 2), 3);
            Assert.Equal(90.0, k.ACI_GasDataGasAnalysis(1)[1], 6);
            Assert.Equal("Stg1 HE pocket open", k.LoadStepName(2));
            Assert.Equal(0.38, k.ACI_LoadStepCylinderHEEffClr(2, 1), 6);
            Assert.Equal(("Customer", "Example Gas Co."), (k.DB_IDName(1), k.DB_Data(1)));
            // Cylinder 0, throw 6 and database entry 64 are outside the example's data; the kernel
            // returns 0 or an empty string for them rather than throwing.
            Assert.Equal(0, k.HECylinderInfo(0, 18));
            Assert.Equal(0, k.ThrowInfo(6, 24));
            Assert.Equal("", k.DB_IDName(64));
        }

        [Fact]
        public void RejectsFilesThatAreNotViewerFiles()
        {
            string tmp = Path.GetTempFileName();
            File.WriteAllText(tmp, "just some text\n");
            // The second call uses a path that was never created, so the failure is a missing file
            // rather than bad content.
            Assert.NotEqual("", new eRCM_KernelControl().LoadViewerFile(tmp));
            Assert.NotEqual("", new eRCM_KernelControl().LoadViewerFile(tmp + ".missing"));
            File.Delete(tmp);
        }

        [Fact]
        public void OneCylinderEndMatchesAHandCalculation()
        {
            // one stage, one head-end-only cylinder, no valve, line or leakage losses
            string unit = "[File]\nFormat=1\n[Unit]\nStages=1\nThrows=1\nCylinders=1\nLoadSteps=1\n[Site]\nAtmPsia=14.7\nBasePsia=14.7\nBaseR=519.67\n" +
                "[Frame]\nRatedRPM=1000\nRatedHP=500\nStrokeIn=6\nConRodIn=12\nMechEffFrac=1\n[Gas]\nMethod=2\nAnalyses=1\n[Gas 1]\nC1=100\n" +
                "[Stage 1]\nTsF=80\nK=1.3\n[Throw 1]\nHECyl=1\nCECyl=1\n[Cylinder 1]\nStage=1\nHE.BoreIn=10\nHE.ClrPct=15\nHE.KSuct=0\nHE.KDisch=0\n[LoadStep 1]\nName=Full\n";
            string tmp = Path.GetTempFileName();
            File.WriteAllText(tmp, unit);
            // The file is deleted right after loading, so every later call works from the kernel's
            // own copy of the data.
            var k = Load(tmp);
            File.Delete(tmp);
            k.ACI_ChangeSpeed(1000);
            k.ACI_ImplementLoadStepClrs(1);
            // Gauge pressures 85.3 and 285.3 plus AtmPsia 14.7 give p1 = 100 and p2 = 300 psia, a
            // ratio of 3; 80 F gives ts = 539.67 R.
            k.ACI_ChangeOperatingConditionsTs1Ps1PdN(80, 85.3, 285.3);
            k.ACI_CalcSinglePoint(1, true, true);

            double p1 = 100, p2 = 300, ts = 539.67, kk = 1.3, zs = k.HECylinderInfo(1, 5), zd = k.HECylinderInfo(1, 6);
            Assert.InRange(zs, 0.975, 0.99);                       // methane at 100 psia, 80 F
            // A 10 in bore over a 6 in stroke sweeps 471.24 in³, or about 0.2727 ft³, per
            // revolution.
            double pd = Math.PI / 4 * 100 * 6 / 1728;              // ft3 per revolution
            // Clearance of 0.15 with ratio 3 and k = 1.3: 3^(1/1.3) ≈ 2.328, so ve ≈ 1 - 0.15 ×
            // 1.328 ≈ 0.80 when zs/zd is near 1.
            double ve = 1 - 0.15 * (zs / zd * Math.Pow(3, 1 / kk) - 1);
            // Standard flow is volume per minute at 1000 rpm corrected to 14.7 psia and 519.67 R,
            // times 1440 minutes and 1e-6, giving MMSCFD.
            double mmscfd = ve * pd * 1000 * (p1 / 14.7) * (519.67 / ts) * (k.StageInfo(1, 15) / zs) * 1440e-6;
            // Adiabatic horsepower is 144·p1·flow per minute/33000 · k/(k-1) · (3^(0.3/1.3) - 1),
            // scaled by the average of zs and zd over zs; MechEffFrac=1 lets the cylinder and unit
            // values match.
            double hp = 144 * p1 * ve * pd * 1000 / 33000 * kk / (kk - 1) * (Math.Pow(3, (kk - 1) / kk) - 1) * (zs + zd) / (2 * zs);
            Assert.Equal(ve * 100, k.HECylinderInfo(1, 7), 3);
            Assert.Equal(mmscfd, k.ACI_SinglePointUnitFlow, 3);
            Assert.Equal(hp, k.HECylinderInfo(1, 130), 1);
            Assert.Equal(hp, k.ACI_SinglePointUnitBHP, 1);
            // The ideal discharge temperature is 539.67 × 3^(0.3/1.3) ≈ 695.4 R, or about 235.7 F.
            Assert.Equal(ts * Math.Pow(3, (kk - 1) / kk) - 459.67, k.HECylinderInfo(1, 4), 1);
        }

        [Fact]
        public void InterstagePressureBalancesTheStageFlows()
        {
            var k = Load();
            Point(k, 1, 60, 600);
            double q1 = k.ACI_FlowPerStage(1), inter = k.StageInfo(1, 2);
            // With no leakage between the stages, stage 2 must pass the same flow as stage 1 once
            // the interstage pressure is solved.
            Assert.Equal(q1, k.ACI_FlowPerStage(2), 3);
            Assert.InRange(inter, 60, 600);
            Assert.Equal(inter - 5, k.StageInfo(2, 1), 3);         // 5 psi cooler drop
            Point(k, 2, 60, 600);                                   // stage 1 pocket open: less stage 1 flow, lower interstage
            Assert.True(k.ACI_FlowPerStage(1) < q1 && k.StageInfo(1, 2) < inter);
            Assert.Equal(k.ACI_FlowPerStage(1), k.ACI_FlowPerStage(2), 3);
        }

        [Fact]
        public void DischargeTemperatureLimitIsPassedOnlyAtHighRatio()
        {
            var k = Load();
            Point(k, 1, 60, 600);
            // Bit 2 is the flag that the discharge-temperature test expects at the high ratio; at
            // 60/600 it must stay clear.
            Assert.Equal(0UL, k.ACI_ErrorsFound & 2);
            // Flags accumulate across points, so clearing here lets the next point's bit 2 count
            // on its own.
            k.ACI_SetErrorsFound(0);
            Point(k, 1, 30, 1000);
            Assert.NotEqual(0UL, k.ACI_ErrorsFound & 2);
            Assert.Contains("Discharge temperature", k.FullEnglishErrors(k.ACI_ErrorsFound, 0));
            // The expected value is 525, 700 scaled by 900/1200, so the allowed power is
            // proportional to speed.
            Assert.Equal(700 * 900 / 1200.0, k.ACI_FindMaxAllowedBHP(900), 2);
        }

        [Fact]
        public void CalcSinglePointAddsErrorBitsAndNeverClearsThem()
        {
            var k = Load();
            k.ACI_SetErrorsFound(0x400000);
            Point(k, 1, 30, 1000);
            ulong bad = k.ACI_ErrorsFound;
            Assert.True((bad & 0x400000) != 0 && (bad & 2) != 0);
            Point(k, 1, 60, 600);
            // ANDing with the earlier flags shows that every bit set before the good point is
            // still set afterwards.
            Assert.Equal(bad, k.ACI_ErrorsFound & bad);
        }
    }
}
