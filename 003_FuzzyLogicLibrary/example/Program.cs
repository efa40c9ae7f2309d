/*
 * Prints a walk through FuzzyNumberSet to the console. A temperature set of three named ranges is
 * given a value, queried by term and then moved to another term. Two overlapping sets are then
 * combined by union, intersection and exclusive OR, each once plain and once with membership
 * bounds.
 */
namespace FuzzyExample
{
	using System;
	using Fuzzy_Logic_Library;

	/// <summary>
	/// Uses a FuzzyNumberSet of named ranges, then the set operations on two sets.
	/// </summary>
	class Program
	{
		/// <summary>
		/// Number starts at 0 and the set fills it from its own value, so only the name, range and
		/// membership are chosen here.
		/// </summary>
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

		/// <summary>
		/// Lists every term in FuzzyArray order with its range, membership m and number n, so a
		/// term kept twice by an operation shows up twice.
		/// </summary>
		static string Show(FuzzyNumberSet set)
		{
			string text="";
			foreach (FuzzyNumber term in set.FuzzyArray)
				text+=string.Format(" {0}[{1}-{2} m={3} n={4}]",term.Name,term.Minimum,term.Maximum,term.Membership,term.Number);
			return text;
		}

		static void Main()
		{
			// (a) A set of named ranges and its value.
			FuzzyNumberSet temperature=Set(Term("Cold",0,10,1),Term("Warm",10,25,1),Term("Hot",25,40,1));
			// 18 lies in Warm's 10-25 range, so Warm is the term that GetTerm and IsTerm report.
			temperature.FuzzySetValue=18;
			Console.WriteLine("(a) FuzzySetValue=18:" + Show(temperature));
			Console.WriteLine("    GetTerm: " + temperature.GetTerm());
			Console.WriteLine("    IsTerm(Warm): " + temperature.IsTerm("Warm") + ", IsTerm(Hot): " + temperature.IsTerm("Hot"));
			Console.WriteLine("    ValueFromTerm(Hot): " + temperature.ValueFromTerm("Hot"));
			temperature.SetToTerm("Hot");
			Console.WriteLine("    SetToTerm(Hot): FuzzySetValue=" + temperature.FuzzySetValue + ", GetTerm: " + temperature.GetTerm());

			// (b)-(d) Two sets sharing Warm; Hot differs in membership only.
			FuzzyNumberSet one=Set(Term("Cold",0,10,0.2),Term("Warm",10,25,0.6),Term("Hot",25,40,0.9));
			// Warm matches in all four fields that IsInSet compares, while the two Hot terms
			// differ in Membership alone, so they count as different items.
			FuzzyNumberSet two=Set(Term("Warm",10,25,0.6),Term("Hot",25,40,0.5),Term("Boiling",40,100,1));
			// Membership between 0.5 and 1 on both sides; the other bounds are 0, that is none.
			FuzzySetParameters setParams=new FuzzySetParameters();
			setParams.SetOneMinMembership=0.5;
			setParams.SetOneMaxMembership=1;
			setParams.SetTwoMinMembership=0.5;
			setParams.SetTwoMaxMembership=1;
			Console.WriteLine("    set one:" + Show(one));
			Console.WriteLine("    set two:" + Show(two));
			Console.WriteLine("(b) Union:" + Show(one.Union(two)));
			Console.WriteLine("    Union with parameters:" + Show(one.Union(two,setParams)));
			Console.WriteLine("(c) Intersection:" + Show(one.Intersection(two)));
			Console.WriteLine("    Intersection with parameters:" + Show(one.Intersection(two,setParams)));
			Console.WriteLine("(d) ExclusiveOR:" + Show(one.ExclusiveOR(two)));
			Console.WriteLine("    ExclusiveOR with parameters:" + Show(one.ExclusiveOR(two,setParams)));
		}
	}
}
