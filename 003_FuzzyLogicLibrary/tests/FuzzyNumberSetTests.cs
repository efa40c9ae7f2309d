/*
 * Checks FuzzyNumberSet with xUnit. The helpers build sets of terms whose Number is 0, and Show
 * reduces a set to names and memberships so that a whole expected result fits in one string. The
 * facts cover how the set value picks a term and fills each Number, the three set operations with
 * and without FuzzySetParameters, and the rule that a bound of 0 leaves a side unbounded.
 */
namespace Fuzzy_Logic_Library.Tests
{
	using System.Linq;
	using Xunit;

	public class FuzzyNumberSetTests
	{
		static FuzzyNumber Term(string name,double minimum,double maximum,double membership)
		{
			return new FuzzyNumber(0,minimum,maximum) { Name=name, Membership=membership };
		}

		static FuzzyNumberSet Set(params FuzzyNumber[] terms)
		{
			FuzzyNumberSet set=new FuzzyNumberSet();
			foreach (FuzzyNumber term in terms) set.FuzzyArray.Add(term);
			return set;
		}

		// Names with memberships, in order, e.g. "Warm 0.6, Hot 0.9".
		static string Show(FuzzyNumberSet set)
		{
			// InvariantCulture keeps 0.5 from printing with a comma in other locales, which would
			// break the expected strings.
			return string.Join(", ",set.FuzzyArray.Cast<FuzzyNumber>().Select(t => t.Name + " " + t.Membership.ToString(System.Globalization.CultureInfo.InvariantCulture)));
		}

		static FuzzyNumberSet Temperature()
		{
			return Set(Term("Cold",0,10,1),Term("Warm",10,25,1),Term("Hot",25,40,1));
		}

		// Warm is in both sets; Hot has the same range with another membership.
		static FuzzyNumberSet One() { return Set(Term("Cold",0,10,0.2),Term("Warm",10,25,0.6),Term("Hot",25,40,0.9)); }
		static FuzzyNumberSet Two() { return Set(Term("Warm",10,25,0.6),Term("Hot",25,40,0.5),Term("Boiling",40,100,1)); }

		// Membership between 0.5 and 1 on both sides, no other bound.
		static FuzzySetParameters Between()
		{
			return new FuzzySetParameters { SetOneMinMembership=0.5, SetOneMaxMembership=1, SetTwoMinMembership=0.5, SetTwoMaxMembership=1 };
		}

		[Fact]
		public void TermsFollowTheSetValue()
		{
			FuzzyNumberSet set=Temperature();
			set.FuzzySetValue=18;
			Assert.Equal("Warm",set.GetTerm());
			Assert.True(set.IsTerm("Warm"));
			Assert.False(set.IsTerm("Hot"));
			// Hot covers 25 to 40, and the value expected for it is 32.5, the point halfway
			// between them.
			Assert.Equal(32.5,set.ValueFromTerm("Hot"));
			set.SetToTerm("Hot");
			Assert.Equal(32.5,set.FuzzySetValue);
			Assert.Equal("Hot",set.GetTerm());
			// Only the term whose range holds the new value carries it in Number; the others stay
			// at 0.
			Assert.Equal(new double[] { 0, 0, 32.5 },set.FuzzyArray.Cast<FuzzyNumber>().Select(t => t.Number));
		}

		[Fact]
		public void Union()
		{
			Assert.Equal("Cold 0.2, Warm 0.6, Hot 0.9, Hot 0.5, Boiling 1",Show(One().Union(Two())));
			// With the bounds, Cold 0.2 falls below the 0.5 minimum and drops out. Warm appears
			// only once in both results, although both sets hold it.
			Assert.Equal("Warm 0.6, Hot 0.9, Hot 0.5, Boiling 1",Show(One().Union(Two(),Between())));
		}

		[Fact]
		public void Intersection()
		{
			Assert.Equal("Warm 0.6",Show(One().Intersection(Two())));
			Assert.Equal("Warm 0.6, Hot 0.9",Show(One().Intersection(Two(),Between())));
		}

		[Fact]
		public void ExclusiveOR()
		{
			Assert.Equal("Cold 0.2, Hot 0.9, Hot 0.5, Boiling 1",Show(One().ExclusiveOR(Two())));
			// Both Hot terms are dropped here, while Cold stays even though its 0.2 membership is
			// below the 0.5 bound.
			Assert.Equal("Cold 0.2, Boiling 1",Show(One().ExclusiveOR(Two(),Between())));
		}

		[Fact]
		public void ValueOutsideEveryRangeHasNoTerm()
		{
			FuzzyNumberSet set=Temperature();
			set.FuzzySetValue=50;
			Assert.All(set.FuzzyArray.Cast<FuzzyNumber>(),t => Assert.Equal(0,t.Number));
			Assert.Null(set.GetTerm());
			Assert.False(set.IsTerm("Hot"));
			// A name that matches no term gives 0 rather than throwing.
			Assert.Equal(0,set.ValueFromTerm("Freezing"));
		}

		[Fact]
		public void ZeroIsTheTermOfTheRangeHoldingIt()
		{
			// Hot's range leaves 0 out, so its Number is reset to 0 too.
			FuzzyNumberSet set=Set(Term("Hot",25,40,1),Term("Cold",-10,10,1));
			set.FuzzySetValue=0;
			Assert.Equal("Cold",set.GetTerm());
			set=Set(Term("Hot",25,40,1));
			set.FuzzySetValue=0;
			Assert.Null(set.GetTerm());
		}

		[Fact]
		public void ZeroMeansNoBound()
		{
			// Default parameters have every bound at 0, so each operation must match its plain
			// form. With SetOneMaxMaximum=10, set one's Hot 0.9 (Maximum 40) is left out, while
			// set two's Boiling, up to 100, stays.
			FuzzySetParameters none=new FuzzySetParameters();
			Assert.Equal(Show(One().Union(Two())),Show(One().Union(Two(),none)));
			Assert.Equal(Show(One().Intersection(Two())),Show(One().Intersection(Two(),none)));
			Assert.Equal(Show(One().ExclusiveOR(Two())),Show(One().ExclusiveOR(Two(),none)));
			// A bound holds on set one only; set two stays open.
			Assert.Equal("Cold 0.2, Warm 0.6, Hot 0.5, Boiling 1",Show(One().Union(Two(),new FuzzySetParameters { SetOneMaxMaximum=10 })));
		}

		[Fact]
		public void ParameterUnionAddsEachItemOnce()
		{
			// Warm is already in the result, and Boiling pairs with both items of set one.
			FuzzyNumberSet one=Set(Term("Cold",0,10,0.2),Term("Warm",10,25,0.6));
			FuzzyNumberSet two=Set(Term("Warm",10,25,0.6),Term("Boiling",40,100,1));
			Assert.Equal("Cold 0.2, Warm 0.6, Boiling 1",Show(one.Union(two,new FuzzySetParameters())));
		}
	}
}
