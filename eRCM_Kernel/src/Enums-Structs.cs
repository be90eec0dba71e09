/*
 * Plain data holders with no logic: a five-coefficient record, and a curve-fit record that groups
 * pressure limits with coefficient sets for water, hydrate and a two-part envelope.
 */
namespace eRCM_Kernel
{
    #region COEFFICIENTS

    public class CoeffType3
    {
        public double a0;
        public double a1;
        public double a2;
        public double a3;
        public double a4;
    }

	#endregion

	#region PhaseEnvelope

	public class PhaseEnvelopeCurveFitType
	{
		public bool InUse;
		public int AllowedOption;
		public float Water_PMin;
		public float Water_PMax;
		public float Hydrate_PMin;
		public float Hydrate_PMax;
		public float Envelope_Part1_PMin;
		public float Envelope_Part1_PMax;
		public float Envelope_Part2_PMin;
		public float Envelope_Part2_PMax;
		public float TempAdder;

		#region WATER

		/// <summary>
		/// Each of these arrays holds ten null slots, so a CoeffType3 must be stored in a slot
		/// before its fields are read.
		/// </summary>
		public CoeffType3[] WaterCoeffs_ModMaxPs = new CoeffType3[10];
        public CoeffType3[] WaterCoeffs_PressCutsAndCorrFactors = new CoeffType3[10];
        public CoeffType3[] WaterCoeffs_LnPressCutsAndShifts = new CoeffType3[10];

        #endregion

        #region GAS HYDRATE

        /// <summary>
        /// Unlike the water arrays, this record and the envelope records are created up front, so
        /// their coefficients read as zero until loaded.
        /// </summary>
        public CoeffType3 HydrateCoeffs = new CoeffType3();

        #endregion

        #region LOW TEMPERATURE ENVELOPE

        public CoeffType3 EnvelopePart1Coeffs = new CoeffType3();
        public CoeffType3 EnvelopePart2Coeffs = new CoeffType3();

        #endregion

    }
    #endregion
}
