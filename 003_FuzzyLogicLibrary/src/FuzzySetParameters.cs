namespace Fuzzy_Logic_Library
{
	/// <summary>
	/// Bounds for the set operations of FuzzyNumberSet: SetOne bounds the set the operation is called on,
	/// SetTwo the set passed to it. Every bound is inclusive, and a bound of 0 means no bound.
	/// </summary>
	public class FuzzySetParameters
	{
		public double SetOneMinMembership { get; set; }
		public double SetOneMinMinimum { get; set; }
		public double SetOneMinMaximum { get; set; }
		public double SetOneMinNumber { get; set; }
		public double SetOneMaxMembership { get; set; }
		public double SetOneMaxMinimum { get; set; }
		public double SetOneMaxMaximum { get; set; }
		public double SetOneMaxNumber { get; set; }
		public double SetTwoMinMembership { get; set; }
		public double SetTwoMinMinimum { get; set; }
		public double SetTwoMinMaximum { get; set; }
		public double SetTwoMinNumber { get; set; }
		public double SetTwoMaxMembership { get; set; }
		public double SetTwoMaxMinimum { get; set; }
		public double SetTwoMaxMaximum { get; set; }
		public double SetTwoMaxNumber { get; set; }
	}
}
