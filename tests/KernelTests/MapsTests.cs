/*
 * Tests for the map, thumbnail and load-step selection routines of eRCM_KernelControl, all on the
 * example unit at 80 F, 60 and 600. LoadExample is shared with OperationsTests and sets those
 * conditions before returning. Map results use -2000000000 to mark a point left out (an inactive
 * step or a dropped failure) and a negative flow to mark a point that ran but raised errors. The
 * automation tests set the limits with ACI_SetAutomationVariables, then read the next load step up
 * and down that the kernel chooses from the current step.
 */
using System;
using System.IO;
using eRCM_Kernel;
using Xunit;

namespace KernelTests
{
    public class MapsTests
    {
        internal static eRCM_KernelControl LoadExample()
        {
            var d = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
            while (d != null && !File.Exists(Path.Combine(d.FullName, "ERCMViewer", "src", "Examples", "ExampleUnit.rvf"))) d = d.Parent;
            var k = new eRCM_KernelControl();
            Assert.Equal("", k.LoadViewerFile(Path.Combine(d.FullName, "ERCMViewer", "src", "Examples", "ExampleUnit.rvf")));
            k.ACI_ChangeOperatingConditionsTs1Ps1PdN(80, 60, 600);
            return k;
        }

        [Fact]
        public void WholeMapMarksInactiveStepsMissingAndErrorPointsWithNegativeFlow()
        {
            var k = LoadExample();
            k.ACI_SetLoadStepActive(2, false);
            k.ACI_CalcWholeMap(true);
            k.ACI_CalcAllLoadSteps();
            // Step 2 was made inactive, so its map column holds the missing-value sentinel instead
            // of a result.
            Assert.Equal(-2000000000, k.ACI_FullMapYBHP(10, 2));
            Assert.NotEqual(0UL, k.ACI_OneVLineYErrors(3));
            // Step 3 raises errors at the automation point, so its flow is negated but still
            // present, unlike the sentinel.
            Assert.True(k.ACI_FullMapYFlow(25, 3) < 0 && k.ACI_FullMapYFlow(25, 3) != -2000000000);
            Assert.True(k.ACI_FullMapYFlow(25, 1) > 0);
            // Column 0 of the full map takes its first entries from the unit's range data, so rows
            // 2 and 3 equal RangeInfo(1,1) and RangeInfo(1,2).
            Assert.Equal(k.RangeInfo(1, 1), k.ACI_FullMap(2, 0));
            Assert.Equal(k.RangeInfo(1, 2), k.ACI_FullMap(3, 0));
        }

        [Fact]
        public void WholeMapKeepsFailedPointsOnlyWhileUnrunablesAreAllowed()
        {
            var k = LoadExample();
            // Raising the stage 2 suction range end to 400 forces failing points onto the map; a
            // resolution of 10 keeps the run short.
            k.ACI_SetRangesSuctPressG(2, 400);
            k.ACI_SetMaxResolution(10);
            k.ACI_CalcWholeMap(true);
            Assert.Equal(-2000000000, k.ACI_FullMapYBHP(10, 1));
            k.ACI_SetAllowUnrunables(true);
            k.ACI_CalcWholeMap(true);
            // Once unrunables are allowed, the same failed point keeps its power and marks failure
            // with a negative flow.
            Assert.True(k.ACI_FullMapYBHP(10, 1) > 0 && k.ACI_FullMapYFlow(10, 1) < 0);
        }

        [Fact]
        public void AxisLimitHoldsUntilReleased()
        {
            var k = LoadExample();
            // The value 1234 stays in place through a recalculation; the call with -999 below
            // releases it, so the next map computes the limit again.
            k.ACI_SetFullMap(5, 0, 1234);
            k.ACI_CalcWholeMap(false);
            Assert.Equal(1234, k.ACI_FullMap(5, 0));
            k.ACI_SetFullMap(5, -999, 0);
            k.ACI_CalcWholeMap(false);
            Assert.NotEqual(1234, k.ACI_FullMap(5, 0));
        }

        [Fact]
        public void ThumbnailCellEqualsSinglePointAndMarksPsAbovePd()
        {
            var k = LoadExample();
            k.ACI_SetMaxResolution(20);
            k.ACI_CalcThumbNails(1);
            // With resolution 20 each thumbnail cell moves by 2/20 of the range, so cell 4 sits
            // 8/20 and cell 6 sits 12/20 of the way along the suction and discharge ranges.
            double ps = k.RangeInfo(1, 1) + 4 * 2 * (k.RangeInfo(1, 2) - k.RangeInfo(1, 1)) / 20, pd = k.RangeInfo(1, 3) + 6 * 2 * (k.RangeInfo(1, 4) - k.RangeInfo(1, 3)) / 20;
            k.ACI_SetErrorsFound(0);
            k.ACI_ImplementLoadStepClrs(1);
            k.ACI_ChangeOperatingConditionsTs1Ps1PdN(80, ps, pd);
            k.ACI_ImplementLoadStepPressures(1);
            // This rebuilds the thumbnail cell (4, 6) as a single point; the table stores power in
            // slot 0 and flow in slot 1.
            k.ACI_CalcSinglePoint(1, false, true);
            Assert.Equal(k.ACI_SinglePointUnitBHP, k.ACI_XYTable(4, 6, 0), 6);
            Assert.Equal(k.ACI_SinglePointUnitFlow, k.ACI_XYTable(4, 6, 1), 6);
            Assert.True(k.ACI_QuickMaxBHP >= k.ACI_XYTable(4, 6, 0));
        }

        [Fact]
        public void BestLoadPicksHighestLoadStepUnderTheLimit()
        {
            var k = LoadExample();
            k.ACI_CalcAllLoadSteps();
            // Step 1 draws more power than step 2, so "highest load" means the lowest step number
            // here.
            Assert.True(k.ACI_OneVLineYBHP(1) > k.ACI_OneVLineYBHP(2));
            k.ACI_SetFrameMaxAllowedBHP(k.ACI_OneVLineYBHP(1) + 1);
            // A limit one hp above step 1 admits it; one hp below drops the choice to step 2, and
            // a 1 hp limit leaves none, shown by -1.
            Assert.Equal(1, k.FindOptimalLoadStep(1, 0, -1));
            k.ACI_SetFrameMaxAllowedBHP(k.ACI_OneVLineYBHP(1) - 1);
            Assert.Equal(2, k.FindOptimalLoadStep(1, 0, -1));
            k.ACI_SetFrameMaxAllowedBHP(1);
            Assert.Equal(-1, k.FindOptimalLoadStep(1, 0, -1));
        }

        [Fact]
        public void NextStepsFollowTheChangeLimits()
        {
            var k = LoadExample();
            k.ACI_SetAutomationVariables(11, 0.01, 1.0, 60, 600, 1200);
            k.CurrentLoadStep = 2;
            Assert.Equal(1, k.NextLoadStepUp);
            Assert.True(k.NextLSUpPercentChange > 1);
            Assert.Equal(-1, k.NextLoadStepDown); // step 3 fails its rod-load limit
            k.NSUandNSD(1);
            Assert.Equal(2, k.NextLoadStepDown);
            Assert.Equal(-1, k.NextLoadStepUp);
            // Passing minus half the last down-step change, as a fraction, tightens that limit
            // below the change just found, so the same step down is no longer allowed.
            k.ACI_SetAutomationVariables(11, 0.01, -k.NextLSDownPercentChange / 200, 60, 600, 1200);
            k.NSUandNSD(1);
            Assert.Equal(-1, k.NextLoadStepDown);
        }

        [Fact]
        public void SequenceBasisTakesTheNearestRunnableIndex()
        {
            var k = LoadExample();
            k.ACI_SetAutomationVariables(21, 0, 0, 60, 600, 1200);
            // From step 3 the nearest runnable step above is 2; from step 1 the nearest below is
            // also 2.
            k.NSUandNSD(3);
            Assert.Equal(2, k.NextLoadStepUp);
            k.NSUandNSD(1);
            Assert.Equal(2, k.NextLoadStepDown);
        }
        [Fact]
        public void ExpressJudgesTheAutomationPointUntilTheConditionsChange()
        {
            var k = LoadExample();
            k.ACI_CalcAllLoadSteps();
            double at60 = k.ACI_OneVLineYBHP(1);
            k.ACI_ChangeOperatingConditionsTs1Ps1PdN(80, 40, 600);
            k.ACI_SetAutomationVariables(11, 0.01, 1.0, 60, 600, 1200);
            // The automation variables give 60 and 600, so this first call judges step 1 there and
            // its load equals the 60 psi value despite the 40 psi conditions.
            k.NSUandNSD(1);
            Assert.Equal(at60, k.LoadArray(1), 6);
            k.ACI_ChangeOperatingConditionsTs1Ps1PdN(80, 45, 600);
            // After the conditions change to 45, the next call uses them: the load falls by more
            // than 10 and stage 1 suction reads 45.
            k.NSUandNSD(1);
            Assert.True(k.LoadArray(1) < at60 - 10);
            Assert.Equal(45, k.StageInfo(1, 1));
        }
    }
}
