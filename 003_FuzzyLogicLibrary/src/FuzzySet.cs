namespace Fuzzy_Logic_Library
{
	using System.Collections;

	/// <summary>
	/// The base class of the fuzzy sets. The terms of a set are held in FuzzyArray.
	/// </summary>
	public abstract class FuzzySet
	{
		private ArrayList fuzzyArray=new ArrayList();

		/// <summary>
		/// The terms of the set, indexed from 0.
		/// </summary>
		public ArrayList FuzzyArray
		{
			get { return fuzzyArray; }
		}

		/// <summary>
		/// The number of terms in the set.
		/// </summary>
		public int Count
		{
			get { return fuzzyArray.Count; }
		}

		/// <summary>
		/// The term at a position counted from 1. Setting position Count+1 appends a term.
		/// </summary>
		public FuzzyBasic this[int index]
		{
			get { return (FuzzyBasic) fuzzyArray[index-1]; }
			set
			{
				if (index==fuzzyArray.Count+1) fuzzyArray.Add(value);
				else fuzzyArray[index-1]=value;
			}
		}

		/// <summary>
		/// Tells whether the set holds a FuzzyNumber equal to <paramref name="fuzzyNum" /> in
		/// Maximum, Membership, Minimum and Number.
		/// </summary>
		public bool IsInSet(FuzzyNumber fuzzyNum)
		{
			for (int i = 0; i < Count; i++)
			{
				FuzzyNumber item=(FuzzyNumber) fuzzyArray[i];
				if (item.Maximum == fuzzyNum.Maximum &&
					item.Membership == fuzzyNum.Membership &&
					item.Minimum == fuzzyNum.Minimum &&
					item.Number == fuzzyNum.Number) return true;
			}
			return false;
		}

		/// <summary>The current term of the set.</summary>
		public abstract string GetTerm();
		/// <summary>Tells whether the set's value lies in the range of <paramref name="strTerm" />.</summary>
		public abstract bool IsTerm(string strTerm);
		/// <summary>The value that stands for <paramref name="strTerm" />.</summary>
		public abstract double ValueFromTerm(string strTerm);
		/// <summary>Sets the set's value to the one of <paramref name="strTerm" />.</summary>
		public abstract void SetToTerm(string strTerm);
	}
}
