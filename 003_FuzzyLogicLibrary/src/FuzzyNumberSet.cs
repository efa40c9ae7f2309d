namespace Fuzzy_Logic_Library
{
	using System; 


	/// <summary>
	/// This class extends the FuzzySet class and operates on FuzzySets with number terms.  Values and terms can be set in the FuzzySetValue
	/// property after the fuzzy set has been created and defined with the FuzzyArray property. <b>NOTE:</b>  Because index values in the FuzzyArray property
	/// are set at 1, and indexing values in this library are done at 0, it is recommended that a FuzzyBasic class with the subsequent term.
	/// </summary>
	public class FuzzyNumberSet : FuzzySet
	{ 
		/// <summary> 
		/// The fuzzy number operating in the FuzzyNumberSet.  The value for this property must be t=withing the range of minimum and maximum scope for 
		/// one of the FuzzyNumber objects stored in the FuzzyArray object.
		/// </summary>
		private double setValue; 
		/// <summary>
		/// Assigning this property also rewrites the Number of every FuzzyNumber in FuzzyArray, so
		/// it is not a plain store. A value outside every range leaves all Numbers at 0.
		/// </summary>
		public double FuzzySetValue
		{ 
			
			// Gets the set value. 
			get 
			{ 
				// Reads the stored field only. Terms are not recomputed here, so Numbers reflect
				// the last assignment.
				return setValue; 
			} 
			
			// Sets the set value. 
			set 
			{ 
				// The field must be stored before UpdateSetValue runs, because that method reads
				// FuzzySetValue to decide which ranges contain it.
				setValue = value; 
				// Updates the index values according to the new FuzzySetValue. 
				UpdateSetValue(); 
			} 
		}  

		/// <summary>
		/// The default constructor for the FuzzyNumberSet class.
		/// </summary>
		public FuzzyNumberSet(){} 

		/// <summary> 
		/// A costructor for the FuzzyNumberSet class that creates a FuzzyNumberSet with a certain amount of FuzzyNumber objects. The FuzzyNumber objects 
		/// define ranges in a continuous scale.
		/// </summary> 
		/// <param name="nNumberCount">
		/// The number of FuzzyNumber objects in the FuzzyArray property for the FuzzyNumberSet.
		/// </param> 
		public FuzzyNumberSet(int nNumberCount) 
		{ 
			// A count of zero or less adds nothing and leaves FuzzyArray empty. Each added
			// FuzzyNumber keeps whatever its own default constructor gives it.
			for(int fn=0;fn<nNumberCount;fn++) 
			{ 
				FuzzyNumber myFNum=new FuzzyNumber(); 
				FuzzyArray.Add(myFNum); 
			} 
		}  

		/// <summary>
		/// A constructor for the FuzzyNumberSet class that creates a FuzzyNumberset with one FuzzyNumber already defined.
		/// </summary>
		/// <param name="fuzzyNum">A FuzzyNumber object that will be the intial FuzzyNumber object in the FuzzyNumberSet.</param>
		public FuzzyNumberSet(FuzzyNumber fuzzyNum)
		{
			// The passed object itself is stored, so later changes to fuzzyNum, including the
			// Number rewrites from FuzzySetValue, show up in this set.
			FuzzyArray.Add(fuzzyNum);
		}


		/// <summary> 
		/// A costructor for the FuzzyNumberSet class that creates a fuzzy number set with a single FuzzyNumber object defined on it.
		/// </summary> 
		/// <param name="number">
		/// The number term for the FuzzyNumber object.
		/// </param> 
		/// <param name="minimum">
		/// The minimum range value for the FuzzyNumber object.
		/// </param> 
		/// <param name="maximum">
		/// The maximum range value for the FuzzyNumber object.
		/// </param> 
		public FuzzyNumberSet(double number,double minimum,double maximum) 
		{ 
			// The new FuzzyNumber is owned by this set, so changes made through FuzzySetValue do
			// not reach any caller object.
			FuzzyNumber myFNum=new FuzzyNumber(number,minimum,maximum);  
			FuzzyArray.Add(myFNum);
		}  

		/// <summary> 
		/// This overrides the GetTerm method in the FuzzySet class.
		/// </summary> 
		/// <returns> 
		/// A <c><see cref="String"/></c> with the current term being represented by this FuzzyNumberSet. 
		/// </returns>  
		public override string GetTerm() 
		{ 
			// Iterates through all the FuzzyNumber objects in the FuzzyArray property. 
			for(int fNum=0;fNum<Count;fNum++) 
			{ 
				// Defines a local FuzzyNumber object for the current entry. 
				FuzzyNumber fNum1=(FuzzyNumber) FuzzyArray[fNum]; 
				// Compares the FuzzyNumber number with the FuzzySetValue. If they are equal and the range holds the value, then that is the current term
				// (a range that leaves the value out has its Number reset to 0, which a value of 0 would match). 
				if(fNum1.Number==FuzzySetValue && fNum1.Minimum<=FuzzySetValue && fNum1.Maximum>=FuzzySetValue) return fNum1.Name; 
			} 
			// Returns a null.
			return null; 
		}

		/// <summary> 
		/// This overrides the IsTerm method in the FuzzySet class.
		/// </summary> 
		/// <param name="strTerm"> 
		/// A <c><see cref="String"/></c> with the term being defined.
		/// </param> 
		/// <returns>
		/// A <c><see cref="Boolean"/></c> with a value of true or false if the <paramref name="strTerm" /> is or is not
		/// within the fuzzy number set or range.
		/// </returns> 
		public override bool IsTerm(string strTerm) 
		{ 
			// Search for a string matching strTerm in the FuzzyArray FuzzyNumber objects. 
			for(int fNum=0;fNum<Count;fNum++) 
			{ 
				// If a FuzzyNumber Name equals strTerm then return true; 
				if(((FuzzyBasic) FuzzyArray[fNum]).Name==strTerm) 
				{ 
					// Strip the FuzzyNumber object from the FuzzyArray and get its defined values for comparison. 
					FuzzyBasic tFuzzy=(FuzzyBasic) FuzzyArray[fNum]; 
					// Compares the FuzzyBasic objects Maximum with the FuzzySetValue and the FuzzyBasic objects Minimum with the FuzzySetValue. If the FuzzySetValue
					// is in the defined range of the FuzzyBasic object then return true. 
					if(tFuzzy.Maximum>=setValue && tFuzzy.Minimum<=setValue) return true; 
					// The FuzzySetValue was not in the defined range of the string strTerm and that FuzzyNumber.  Return false.
					return false; 
				} 
			}
			// A FuzzyNumber Name matching the string strTerm was not found in FuzzyArray. Return false.
			return false; 
		} 
		/// <summary> 
		/// This overrides the ValueFromTerm method in the FuzzySet class.
		/// </summary> 
		/// <param name="strTerm"> 
		/// The string or term being operated on.
		/// </param> 
		/// <returns>
		/// A <c><see cref="Double"/></c> value representing the center value of the <paramref name="strTerm" />.
		/// </returns> 
		public override double ValueFromTerm(string strTerm) 
		{ 
			// Iterates through all the FuzzyNumber objects in the FuzzyArray
			for(int Num=0;Num<Count;Num++) 
			{ 
				// Defines a local variable for the current entry in the FuzzyArray. 
				FuzzyNumber fNumber=(FuzzyNumber) FuzzyArray[Num]; 
				// If term is in the.FuzzyArray the return the center value of the number range. 
				if (fNumber.Name == strTerm) return fNumber.Maximum-((fNumber.Maximum-fNumber.Minimum)/2); 
			} 
			// Could not find term in FuzzyArray.  Return 0.
			return 0; 
		} 
		/// <summary>  
		/// This overrides the SetToTerm method o the FuzzySet class.
		/// </summary>
		/// <param name="strTerm"> 
		/// The string or term being operated on.
		/// </param> 
		public override void SetToTerm(string strTerm) 
		{ 
			//Sets the FuzzySetValue to the ValueFromTerm for the term strTerm 
			FuzzySetValue=ValueFromTerm(strTerm); 
		} 
     
		/// <summary>
		/// This method iterates through the FuzzyArray and updates the current terms based on the FuzzySetValue. If the
		/// FuzzySetValue is in the defined range of the FuzzyNumber within the FuzzyArray object then the FuzzyNumber.Number
		/// is set to the current FuzzySetValue. Otherwise FuzzyNumber.Number is set to 0.
		/// </summary>  
		private void UpdateSetValue() 
		{ 
			//Loops for count of fuzzy sets in one set 
			for (int f=0; f<Count; f++) 
			{ 
				//If the fuzzy set value is between the ranges of the function then it is in the set 
				if (FuzzySetValue <= ((FuzzyNumber)FuzzyArray[f]).Maximum &&
					FuzzySetValue >= ((FuzzyNumber)FuzzyArray[f]).Minimum)  
				{
					//Set the number to the fuzzy set value 
					((FuzzyNumber)FuzzyArray[f]).Number =FuzzySetValue;
				} 
				else 
				{ 
					//This fuzzy set is not in the range 
					((FuzzyNumber)FuzzyArray[f]).Number=0;  
				} 
			} 
		} 

		/// <summary>
		/// Finds the UNION of two fuzzy sets and returns a new FuzzyNumberSet.
		/// </summary>
		/// <param name="fuzzySet">The fuzzy set being operated on by the FuzzyNumberSet it is called on.</param>
		/// <returns>Returns a FuzzyNumberSet that represents the union of the to FuzzyNemberSets passed.</returns>
		public FuzzyNumberSet Union(FuzzyNumberSet fuzzySet)
		{
			// Every item in the result is a copy made through the FuzzyNumber copy constructor, so
			// changing the result never alters either input set.
			FuzzyNumberSet Result=new FuzzyNumberSet();
			bool FoundIt=false;

			for (int i = 0; i < this.FuzzyArray.Count; i++)
			{
				// Items are written through the set's indexer at Count+1, which matches the
				// one-based indexing described in the class note. All items of this set go in
				// unchecked, so duplicates inside this set remain.
				Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) this.FuzzyArray[i]);
			}

			// An item of the second set counts as already present only when Maximum, Membership,
			// Minimum and Number are all exactly equal to some item of this set. Because Number is
			// compared, two identical ranges holding different set values are both kept.
			for (int i = 0; i < fuzzySet.Count; i++)
			{
				FoundIt = false;
				for (int j = 0; j < this.Count; j++)
				{
					if (((FuzzyNumber) fuzzySet.FuzzyArray[i]).Maximum == ((FuzzyNumber) this.FuzzyArray[j]).Maximum &&
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Membership == ((FuzzyNumber) this.FuzzyArray[j]).Membership && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Minimum == ((FuzzyNumber) this.FuzzyArray[j]).Minimum && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Number == ((FuzzyNumber) this.FuzzyArray[j]).Number)
					{
						FoundIt = true;
						j=fuzzySet.Count;
					}
				}
				if (FoundIt == false) 
				{
					// Only second-set items with no exact match are appended, after all items of
					// this set, so the result lists this set first.
					Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) fuzzySet.FuzzyArray[i]);
				}
			}

			return Result;
		}

		/// <summary>
		/// Finds the UNION of two fuzzy number sets based on the parameters passed.
		/// </summary>
		/// <param name="fuzzySet">The fuzzy set being operated on by the FuzzyNumberSet it is called on.</param>
		/// <param name="setParams">A FuzzySetParameters object used for the function.</param>
		/// <returns>Returns a FuzzyNumberSet that represents the union of the to FuzzyNemberSets passed.</returns>
		public FuzzyNumberSet Union(FuzzyNumberSet fuzzySet, FuzzySetParameters setParams)
		{
			// In every parameter overload, a bound of 0 in FuzzySetParameters means "no bound":
			// the element's own field is used instead, so that check always passes. For example,
			// SetOneMaxMembership 0 gives setOneMaxMembership equal to the element's Membership,
			// and Membership <= setOneMaxMembership is true. A real bound of exactly 0 therefore
			// cannot be expressed.
			FuzzyNumberSet Result=new FuzzyNumberSet();
			double setOneMinMembership,
				setOneMaxMinimum,
				setOneMaxMembership,
				setOneMinMaximum,
				setOneMaxMaximum,
				setOneMinNumber,
				setOneMaxNumber,
				setOneMinMinimum,
				setTwoMaxMembership,
				setTwoMaxMinimum,
				setTwoMinMembership,
				setTwoMaxNumber,
				setTwoMinMaximum,
				setTwoMaxMaximum,
				setTwoMinMinimum,
				setTwoMinNumber;


			// First pass: copy each item of this set whose Membership, Maximum, Minimum and Number
			// all fall within the SetOne bounds, inclusive at both ends.
			for (int i = 0; i < this.Count; i++)
			{
				if (setParams.SetOneMaxMembership == 0) 
				{
					setOneMaxMembership =  ((FuzzyNumber) this.FuzzyArray[i]).Membership;
				}
				else
				{
					setOneMaxMembership=setParams.SetOneMaxMembership;
				}
				if (setParams.SetOneMaxMinimum == 0) 
				{
					setOneMaxMinimum = ((FuzzyNumber) this.FuzzyArray[i]).Minimum;
				}
				else
				{
					setOneMaxMinimum=setParams.SetOneMaxMinimum;
				}
				if (setParams.SetOneMaxNumber == 0) 
				{
					setOneMaxNumber = ((FuzzyNumber) this.FuzzyArray[i]).Number;
				}
				else
				{
					setOneMaxNumber=setParams.SetOneMaxNumber;
				}

				if (setParams.SetOneMinMaximum == 0) 
				{
					setOneMinMaximum = ((FuzzyNumber) this.FuzzyArray[i]).Maximum;
				}
				else
				{
					setOneMinMaximum=setParams.SetOneMinMaximum;
				}
				if (setParams.SetOneMaxMaximum == 0) 
				{
					setOneMaxMaximum = ((FuzzyNumber) this.FuzzyArray[i]).Maximum;
				}
				else
				{
					setOneMaxMaximum=setParams.SetOneMaxMaximum;
				}

				if (setParams.SetOneMinMembership == 0) 
				{
					setOneMinMembership = ((FuzzyNumber) this.FuzzyArray[i]).Membership;
				}
				else
				{
					setOneMinMembership=setParams.SetOneMinMembership;
				}
				if (setParams.SetOneMinMinimum == 0) 
				{
					setOneMinMinimum = ((FuzzyNumber) this.FuzzyArray[i]).Minimum;
				}
				else
				{
					setOneMinMinimum=setParams.SetOneMinMinimum;
				}
				if (setParams.SetOneMinNumber == 0) 
				{
					setOneMinNumber = ((FuzzyNumber) this.FuzzyArray[i]).Number;
				}
				else
				{
					setOneMinNumber=setParams.SetOneMinNumber;
				}

				if (((FuzzyNumber) this.FuzzyArray[i]).Membership <= setOneMaxMembership && 
					((FuzzyNumber) this.FuzzyArray[i]).Maximum <= setOneMaxMaximum && 
					((FuzzyNumber) this.FuzzyArray[i]).Minimum <= setOneMaxMinimum && 
					((FuzzyNumber) this.FuzzyArray[i]).Number <= setOneMaxNumber && 
					((FuzzyNumber) this.FuzzyArray[i]).Membership >= setOneMinMembership && 
					((FuzzyNumber) this.FuzzyArray[i]).Maximum >= setOneMinMaximum && 
					((FuzzyNumber) this.FuzzyArray[i]).Minimum >= setOneMinMinimum && 
					((FuzzyNumber) this.FuzzyArray[i]).Number >= setOneMinNumber)
				{
					Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) this.FuzzyArray[i]);
				}
			}

			// Second pass: the SetTwo bounds for item i are computed once here, then each item of
			// this set is paired with it in the inner loop.
			for (int i = 0; i < fuzzySet.Count; i++)
			{
				if (setParams.SetTwoMaxMembership == 0) 
				{
					setTwoMaxMembership =  ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Membership;
				}
				else
				{
					setTwoMaxMembership=setParams.SetTwoMaxMembership;
				}
				if (setParams.SetTwoMaxMinimum == 0) 
				{
					setTwoMaxMinimum = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Minimum;
				}
				else
				{
					setTwoMaxMinimum=setParams.SetTwoMaxMinimum;
				}
				if (setParams.SetTwoMaxNumber == 0) 
				{
					setTwoMaxNumber = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Number;
				}
				else
				{
					setTwoMaxNumber=setParams.SetTwoMaxNumber;
				}
				if (setParams.SetTwoMinMaximum == 0) 
				{
					setTwoMinMaximum = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Maximum;
				}
				else
				{
					setTwoMinMaximum=setParams.SetTwoMinMaximum;
				}
				if (setParams.SetTwoMaxMaximum == 0) 
				{
					setTwoMaxMaximum = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Maximum;
				}
				else
				{
					setTwoMaxMaximum=setParams.SetTwoMaxMaximum;
				}
				if (setParams.SetTwoMinMembership == 0) 
				{
					setTwoMinMembership = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Membership;
				}
				else
				{
					setTwoMinMembership=setParams.SetTwoMinMembership;
				}
				if (setParams.SetTwoMinMinimum == 0) 
				{
					setTwoMinMinimum = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Minimum;
				}
				else
				{
					setTwoMinMinimum=setParams.SetTwoMinMinimum;
				}
				if (setParams.SetTwoMinNumber == 0) 
				{
					setTwoMinNumber = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Number;
				}
				else
				{
					setTwoMinNumber=setParams.SetTwoMinNumber;
				}

				
				// A second-set item is added when it and at least one item of this set both pass
				// their bounds. If this set is empty, no second-set item can be added.
				for (int j = 0; j < this.Count; j++)
				{
					if (setParams.SetOneMaxMembership == 0) 
					{
						setOneMaxMembership =  ((FuzzyNumber) this.FuzzyArray[j]).Membership;
					}
					else
					{
						setOneMaxMembership=setParams.SetOneMaxMembership;
					}
					if (setParams.SetOneMaxMinimum == 0) 
					{
						setOneMaxMinimum = ((FuzzyNumber) this.FuzzyArray[j]).Minimum;
					}
					else
					{
						setOneMaxMinimum=setParams.SetOneMaxMinimum;
					}
					if (setParams.SetOneMaxNumber == 0) 
					{
						setOneMaxNumber = ((FuzzyNumber) this.FuzzyArray[j]).Number;
					}
					else
					{
						setOneMaxNumber=setParams.SetOneMaxNumber;
					}

					if (setParams.SetOneMinMaximum == 0) 
					{
						setOneMinMaximum = ((FuzzyNumber) this.FuzzyArray[j]).Maximum;
					}
					else
					{
						setOneMinMaximum=setParams.SetOneMinMaximum;
					}
					if (setParams.SetOneMaxMaximum == 0) 
					{
						setOneMaxMaximum = ((FuzzyNumber) this.FuzzyArray[j]).Maximum;
					}
					else
					{
						setOneMaxMaximum=setParams.SetOneMaxMaximum;
					}

					if (setParams.SetOneMinMembership == 0) 
					{
						setOneMinMembership = ((FuzzyNumber) this.FuzzyArray[j]).Membership;
					}
					else
					{
						setOneMinMembership=setParams.SetOneMinMembership;
					}
					if (setParams.SetOneMinMinimum == 0) 
					{
						setOneMinMinimum = ((FuzzyNumber) this.FuzzyArray[j]).Minimum;
					}
					else
					{
						setOneMinMinimum=setParams.SetOneMinMinimum;
					}
					if (setParams.SetOneMinNumber == 0) 
					{
						setOneMinNumber = ((FuzzyNumber) this.FuzzyArray[j]).Number;
					}
					else
					{
						setOneMinNumber=setParams.SetOneMinNumber;
					}
					// The IsInSet test keeps an item from being appended again when several items
					// of this set pair with it.
					if (((FuzzyNumber) this.FuzzyArray[j]).Maximum >= setOneMinMaximum &&
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Maximum >= setTwoMinMaximum &&
						((FuzzyNumber) this.FuzzyArray[j]).Maximum <= setOneMaxMaximum && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Maximum <= setTwoMaxMaximum && 
						((FuzzyNumber) this.FuzzyArray[j]).Membership >= setOneMinMembership && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Membership >= setTwoMinMembership &&
						((FuzzyNumber) this.FuzzyArray[j]).Membership <= setOneMaxMembership && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Membership <= setTwoMaxMembership && 
						((FuzzyNumber) this.FuzzyArray[j]).Minimum >= setOneMinMinimum && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Minimum >= setTwoMinMinimum &&
						((FuzzyNumber) this.FuzzyArray[j]).Minimum <= setOneMaxMinimum && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Minimum <= setTwoMaxMinimum && 
						((FuzzyNumber) this.FuzzyArray[j]).Number >= setOneMinNumber && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Number >= setTwoMinNumber &&
						((FuzzyNumber) this.FuzzyArray[j]).Number <= setOneMaxNumber && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Number <= setTwoMaxNumber && 
						!Result.IsInSet(((FuzzyNumber) fuzzySet.FuzzyArray[i])))
					{
						Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) fuzzySet.FuzzyArray[i]);
					}
				}
			}
			
			return Result;
		}

		/// <summary>
		/// Finds the intersection of two number sets.
		/// </summary>
		/// <param name="fuzzySet">The fuzzy set being operated on by the FuzzyNumberSet it is called on.</param>
		/// <returns>Returns a FuzzyNumberSet that represents the intersection of the two FuzzyNumberSets passed.</returns>
		public FuzzyNumberSet Intersection(FuzzyNumberSet fuzzySet)
		{
			// Each pair that matches on all four fields adds one copy of this set's item. A second
			// set holding the same item twice therefore yields two copies.
			FuzzyNumberSet Result=new FuzzyNumberSet();

			for (int i = 0; i < this.Count; i++)
			{
				for(int j = 0; j < fuzzySet.Count; j++)
				{
					if (((FuzzyNumber) this.FuzzyArray[i]).Maximum == ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Maximum &&
					((FuzzyNumber) this.FuzzyArray[i]).Membership == ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Membership && 
					((FuzzyNumber) this.FuzzyArray[i]).Minimum == ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Minimum && 
					((FuzzyNumber) this.FuzzyArray[i]).Number == ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Number)
					{
						Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) this.FuzzyArray[i]);
					}
				}
			}
			return Result;
		}

		/// <summary>
		/// Finds the intersection of two number sets using the parameters passed.
		/// </summary>
		/// <param name="fuzzySet">The fuzzy set being operated on by the FuzzyNumberSet it is called on.</param>
		/// <param name="setParams">A FuzzySetParameters object used for the function.</param>
		/// <returns>Returns a FuzzyNumberSet that represents the intersection of the two FuzzyNumberSets passed.</returns>
		public FuzzyNumberSet Intersection(FuzzyNumberSet fuzzySet, FuzzySetParameters setParams)
		{
			// Besides each element passing its own bounds, the resolved bounds of set one must lie
			// inside those of set two. With all parameters 0, setOneMinMaximum >= setTwoMinMaximum
			// and setOneMaxMaximum <= setTwoMaxMaximum together mean the two Maximum values are
			// equal, and the same holds for Membership, Minimum and Number, so the result reduces
			// to the plain Intersection.
			FuzzyNumberSet Result=new FuzzyNumberSet();
			double setOneMinMembership,
				setOneMaxMembership,
				setOneMaxMinimum,
				setTwoMaxMembership,
				setTwoMaxMinimum,
				setOneMinMinimum,
				setOneMaxNumber,
				setTwoMaxNumber,
				setOneMinNumber,
				setOneMinMaximum,
				setOneMaxMaximum,
				setTwoMinMembership,
				setTwoMinMaximum,
				setTwoMaxMaximum,
				setTwoMinMinimum,
				setTwoMinNumber;

			for (int i = 0; i < this.Count; i++)
			{	
				if (setParams.SetOneMaxMembership == 0) 
				{
					setOneMaxMembership =  ((FuzzyNumber) this.FuzzyArray[i]).Membership;
				}
				else
				{
					setOneMaxMembership=setParams.SetOneMaxMembership;
				}
				if (setParams.SetOneMaxMinimum == 0) 
				{
					setOneMaxMinimum = ((FuzzyNumber) this.FuzzyArray[i]).Minimum;
				}
				else
				{
					setOneMaxMinimum=setParams.SetOneMaxMinimum;
				}
				if (setParams.SetOneMaxNumber == 0) 
				{
					setOneMaxNumber = ((FuzzyNumber) this.FuzzyArray[i]).Number;
				}
				else
				{
					setOneMaxNumber=setParams.SetOneMaxNumber;
				}

				if (setParams.SetOneMinMaximum == 0) 
				{
					setOneMinMaximum = ((FuzzyNumber) this.FuzzyArray[i]).Maximum;
				}
				else
				{
					setOneMinMaximum=setParams.SetOneMinMaximum;
				}
				if (setParams.SetOneMaxMaximum == 0) 
				{
					setOneMaxMaximum = ((FuzzyNumber) this.FuzzyArray[i]).Maximum;
				}
				else
				{
					setOneMaxMaximum=setParams.SetOneMaxMaximum;
				}

				if (setParams.SetOneMinMembership == 0) 
				{
					setOneMinMembership = ((FuzzyNumber) this.FuzzyArray[i]).Membership;
				}
				else
				{
					setOneMinMembership=setParams.SetOneMinMembership;
				}
				if (setParams.SetOneMinMinimum == 0) 
				{
					setOneMinMinimum = ((FuzzyNumber) this.FuzzyArray[i]).Minimum;
				}
				else
				{
					setOneMinMinimum=setParams.SetOneMinMinimum;
				}
				if (setParams.SetOneMinNumber == 0) 
				{
					setOneMinNumber = ((FuzzyNumber) this.FuzzyArray[i]).Number;
				}
				else
				{
					setOneMinNumber=setParams.SetOneMinNumber;
				}

				// The SetTwo bounds depend on item j, so they are recomputed on every inner
				// iteration, while the SetOne bounds stay fixed for item i.
				for(int j = 0; j < fuzzySet.Count; j++)
				{
					if (setParams.SetTwoMaxMembership == 0) 
					{
						setTwoMaxMembership = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Membership;
					}
					else
					{
						setTwoMaxMembership=setParams.SetTwoMaxMembership;
					}
					if (setParams.SetTwoMaxMinimum == 0) 
					{
						setTwoMaxMinimum =((FuzzyNumber) fuzzySet.FuzzyArray[j]).Minimum;
					}
					else
					{
						setTwoMaxMinimum=setParams.SetTwoMaxMinimum;
					}
					if (setParams.SetTwoMaxNumber == 0) 
					{
						setTwoMaxNumber = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Number;
					}
					else
					{
						setTwoMaxNumber=setParams.SetTwoMaxNumber;
					}
					if (setParams.SetTwoMinMaximum == 0) 
					{
						setTwoMinMaximum = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Maximum;
					}
					else
					{
						setTwoMinMaximum=setParams.SetTwoMinMaximum;
					}
					if (setParams.SetTwoMaxMaximum == 0) 
					{
						setTwoMaxMaximum = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Maximum;
					}
					else
					{
						setTwoMaxMaximum=setParams.SetTwoMaxMaximum;
					}
					if (setParams.SetTwoMinMembership == 0) 
					{
						setTwoMinMembership = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Membership;
					}
					else
					{
						setTwoMinMembership=setParams.SetTwoMinMembership;
					}
					if (setParams.SetTwoMinMinimum == 0) 
					{
						setTwoMinMinimum = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Minimum;
					}
					else
					{
						setTwoMinMinimum=setParams.SetTwoMinMinimum;
					}
					if (setParams.SetTwoMinNumber == 0) 
					{
						setTwoMinNumber = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Number;
					}
					else
					{
						setTwoMinNumber=setParams.SetTwoMinNumber;
					}
					if (((FuzzyNumber) this.FuzzyArray[i]).Maximum >= setOneMinMaximum &&
						((FuzzyNumber) fuzzySet.FuzzyArray[j]).Maximum >= setTwoMinMaximum &&
						((FuzzyNumber) this.FuzzyArray[i]).Maximum <= setOneMaxMaximum && 
						((FuzzyNumber) fuzzySet.FuzzyArray[j]).Maximum <= setTwoMaxMaximum && 
						((FuzzyNumber) this.FuzzyArray[i]).Membership >= setOneMinMembership && 
						((FuzzyNumber) fuzzySet.FuzzyArray[j]).Membership >= setTwoMinMembership &&
						((FuzzyNumber) this.FuzzyArray[i]).Membership <= setOneMaxMembership && 
						((FuzzyNumber) fuzzySet.FuzzyArray[j]).Membership <= setTwoMaxMembership && 
						((FuzzyNumber) this.FuzzyArray[i]).Minimum >= setOneMinMinimum && 
						((FuzzyNumber) fuzzySet.FuzzyArray[j]).Minimum >= setTwoMinMinimum &&
						((FuzzyNumber) this.FuzzyArray[i]).Minimum <= setOneMaxMinimum && 
						((FuzzyNumber) fuzzySet.FuzzyArray[j]).Minimum <= setTwoMaxMinimum && 
						((FuzzyNumber) this.FuzzyArray[i]).Number >= setOneMinNumber && 
						((FuzzyNumber) fuzzySet.FuzzyArray[j]).Number >= setTwoMinNumber &&
						((FuzzyNumber) this.FuzzyArray[i]).Number <= setOneMaxNumber && 
						((FuzzyNumber) fuzzySet.FuzzyArray[j]).Number <= setTwoMaxNumber && 
						setOneMinMaximum >= setTwoMinMaximum &&
						setOneMaxMaximum <= setTwoMaxMaximum && 
						setOneMinMembership >= setTwoMinMembership && 
						setOneMaxMembership <= setTwoMaxMembership && 
						setOneMinMinimum >= setTwoMinMinimum &&
						setOneMaxMinimum <= setTwoMaxMinimum && 
						setOneMinNumber >= setTwoMinNumber && 
						setOneMaxNumber <= setTwoMaxNumber)
					{
						// One copy is added for every matching j, so an item of this set can
						// appear more than once.
						Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) this.FuzzyArray[i]);
					}
				}
			}
			
			return Result;
		}

		/// <summary>
		/// Finds the exclusive OR of two fuzzy number sets.
		/// </summary>
		/// <param name="fuzzySet">The fuzzy set being operated on by the FuzzyNumberSet it is called on.</param>
		/// <returns>Returns a FuzzyNumberSet that represents the exclusive OR of the two FuzzyNumberSetsd passed.</returns>
		public FuzzyNumberSet ExclusiveOR(FuzzyNumberSet fuzzySet)
		{
			// Items found in both sets by exact four-field equality are left out. Everything else
			// from this set comes first, then the rest of the second set.
			FuzzyNumberSet Result=new FuzzyNumberSet();
			bool FoundIt=false;

			//set 1	
			for (int i = 0; i < this.Count; i++)
			{
				FoundIt = false;
				for (int j = 0; j < fuzzySet.Count; j++)
				{
					// This equality test is the same one used by Union and Intersection. Changing
					// it in one method without the others makes the three operations disagree.
					if (((FuzzyNumber) this.FuzzyArray[i]).Maximum == ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Maximum &&
						((FuzzyNumber) this.FuzzyArray[i]).Membership == ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Membership && 
						((FuzzyNumber) this.FuzzyArray[i]).Minimum == ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Minimum && 
						((FuzzyNumber) this.FuzzyArray[i]).Number == ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Number)
					{
						FoundIt = true;
						j=fuzzySet.Count;
					}
				}
				if (FoundIt == false) 
				{
					Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) this.FuzzyArray[i]);
				}
			}
			//set 2
			for (int i = 0; i < fuzzySet.Count; i++)
			{
				FoundIt = false;
				for (int j = 0; j < this.Count; j++)
				{
					if (((FuzzyNumber) fuzzySet.FuzzyArray[i]).Maximum == ((FuzzyNumber) this.FuzzyArray[j]).Maximum &&
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Membership == ((FuzzyNumber) this.FuzzyArray[j]).Membership && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Minimum == ((FuzzyNumber) this.FuzzyArray[j]).Minimum && 
						((FuzzyNumber) fuzzySet.FuzzyArray[i]).Number == ((FuzzyNumber) this.FuzzyArray[j]).Number)
					{
						FoundIt = true;
						j=this.Count;
					}
				}
				if (FoundIt == false) 
				{
					Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) fuzzySet.FuzzyArray[i]);
				}
			}

			return Result;
		}

		/// <summary>
		/// Finds the exclusive OR of two fuzzy number sets using the parameters passed.
		/// </summary>
		/// <param name="fuzzySet">The fuzzy set being operated on by the FuzzyNumberSet it is called on.</param>
		/// <param name="setParams">A FuzzySetParameters object used for the function.</param>
		/// <returns>Returns a FuzzyNumberSet that represents the exclusive OR of the two FuzzyNumberSetsd passed.</returns>
		public FuzzyNumberSet ExclusiveOR(FuzzyNumberSet fuzzySet, FuzzySetParameters setParams)
		{
			// Here two items match only by comparing resolved bounds, not the items' fields
			// directly. With all parameters 0 this is four-field equality, as in the plain
			// ExclusiveOR. Any non-zero parameter on both sides makes that field match for every
			// pair.
			FuzzyNumberSet Result=new FuzzyNumberSet();
			bool FoundIt=false;
			double setOneMinMembership,
				setOneMaxMembership,
				setOneMaxMinimum,
				setTwoMaxMembership,
				setTwoMaxMinimum,
				setOneMinMinimum,
				setOneMaxNumber,
				setTwoMaxNumber,
				setOneMinNumber,
				setOneMinMaximum,
				setOneMaxMaximum,
				setTwoMinMembership,
				setTwoMinMaximum,
				setTwoMaxMaximum,
				setTwoMinMinimum,
				setTwoMinNumber;

			//set 1	
			for (int i = 0; i < this.Count; i++)
			{
				FoundIt = false;

				if (setParams.SetOneMaxMembership == 0) 
				{
					setOneMaxMembership =  ((FuzzyNumber) this.FuzzyArray[i]).Membership;
				}
				else
				{
					setOneMaxMembership=setParams.SetOneMaxMembership;
				}
				if (setParams.SetOneMaxMinimum == 0) 
				{
					setOneMaxMinimum = ((FuzzyNumber) this.FuzzyArray[i]).Minimum;
				}
				else
				{
					setOneMaxMinimum=setParams.SetOneMaxMinimum;
				}
				if (setParams.SetOneMaxNumber == 0) 
				{
					setOneMaxNumber = ((FuzzyNumber) this.FuzzyArray[i]).Number;
				}
				else
				{
					setOneMaxNumber=setParams.SetOneMaxNumber;
				}

				if (setParams.SetOneMinMaximum == 0) 
				{
					setOneMinMaximum = ((FuzzyNumber) this.FuzzyArray[i]).Maximum;
				}
				else
				{
					setOneMinMaximum=setParams.SetOneMinMaximum;
				}
				if (setParams.SetOneMaxMaximum == 0) 
				{
					setOneMaxMaximum = ((FuzzyNumber) this.FuzzyArray[i]).Maximum;
				}
				else
				{
					setOneMaxMaximum=setParams.SetOneMaxMaximum;
				}

				if (setParams.SetOneMinMembership == 0) 
				{
					setOneMinMembership = ((FuzzyNumber) this.FuzzyArray[i]).Membership;
				}
				else
				{
					setOneMinMembership=setParams.SetOneMinMembership;
				}
				if (setParams.SetOneMinMinimum == 0) 
				{
					setOneMinMinimum = ((FuzzyNumber) this.FuzzyArray[i]).Minimum;
				}
				else
				{
					setOneMinMinimum=setParams.SetOneMinMinimum;
				}
				if (setParams.SetOneMinNumber == 0) 
				{
					setOneMinNumber = ((FuzzyNumber) this.FuzzyArray[i]).Number;
				}
				else
				{
					setOneMinNumber=setParams.SetOneMinNumber;
				}

				for (int j = 0; j < fuzzySet.Count; j++)
				{
					if (setParams.SetTwoMaxMembership == 0) 
					{
						setTwoMaxMembership = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Membership;
					}
					else
					{
						setTwoMaxMembership=setParams.SetTwoMaxMembership;
					}
					if (setParams.SetTwoMaxMinimum == 0) 
					{
						setTwoMaxMinimum =((FuzzyNumber) fuzzySet.FuzzyArray[j]).Minimum;
					}
					else
					{
						setTwoMaxMinimum=setParams.SetTwoMaxMinimum;
					}
					if (setParams.SetTwoMaxNumber == 0) 
					{
						setTwoMaxNumber = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Number;
					}
					else
					{
						setTwoMaxNumber=setParams.SetTwoMaxNumber;
					}
					if (setParams.SetTwoMinMaximum == 0) 
					{
						setTwoMinMaximum = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Maximum;
					}
					else
					{
						setTwoMinMaximum=setParams.SetTwoMinMaximum;
					}
					if (setParams.SetTwoMaxMaximum == 0) 
					{
						setTwoMaxMaximum = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Maximum;
					}
					else
					{
						setTwoMaxMaximum=setParams.SetTwoMaxMaximum;
					}
					if (setParams.SetTwoMinMembership == 0) 
					{
						setTwoMinMembership = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Membership;
					}
					else
					{
						setTwoMinMembership=setParams.SetTwoMinMembership;
					}
					if (setParams.SetTwoMinMinimum == 0) 
					{
						setTwoMinMinimum = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Minimum;
					}
					else
					{
						setTwoMinMinimum=setParams.SetTwoMinMinimum;
					}
					if (setParams.SetTwoMinNumber == 0) 
					{
						setTwoMinNumber = ((FuzzyNumber) fuzzySet.FuzzyArray[j]).Number;
					}
					else
					{
						setTwoMinNumber=setParams.SetTwoMinNumber;
					}

					// The two sides are compared in one direction only: set one's bounds must sit
					// inside set two's. A pair can match here and yet fail the test in the second
					// pass.
					if (setOneMinMaximum >= setTwoMinMaximum && 
						setOneMaxMaximum <= setTwoMaxMaximum && 
						setOneMinMembership >= setTwoMinMembership && 
						setOneMaxMembership <= setTwoMaxMembership && 
						setOneMinMinimum >= setTwoMinMinimum &&
						setOneMaxMinimum <= setTwoMaxMinimum && 
						setOneMinNumber >= setTwoMinNumber && 
						setOneMaxNumber <= setTwoMaxNumber)
					{
						FoundIt = true;
						j=fuzzySet.Count;
					}
				}
				if (FoundIt == false) 
				{
					Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) this.FuzzyArray[i]);
				}
			}
			//set 2
			for (int i = 0; i < fuzzySet.Count; i++)
			{
				FoundIt = false;

				if (setParams.SetTwoMaxMembership == 0) 
				{
					setTwoMaxMembership =  ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Membership;
				}
				else
				{
					setTwoMaxMembership=setParams.SetTwoMaxMembership;
				}
				if (setParams.SetTwoMaxMinimum == 0) 
				{
					setTwoMaxMinimum = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Minimum;
				}
				else
				{
					setTwoMaxMinimum=setParams.SetTwoMaxMinimum;
				}
				if (setParams.SetTwoMaxNumber == 0) 
				{
					setTwoMaxNumber = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Number;
				}
				else
				{
					setTwoMaxNumber=setParams.SetTwoMaxNumber;
				}
				if (setParams.SetTwoMinMaximum == 0) 
				{
					setTwoMinMaximum = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Maximum;
				}
				else
				{
					setTwoMinMaximum=setParams.SetTwoMinMaximum;
				}
				if (setParams.SetTwoMaxMaximum == 0) 
				{
					setTwoMaxMaximum = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Maximum;
				}
				else
				{
					setTwoMaxMaximum=setParams.SetTwoMaxMaximum;
				}
				if (setParams.SetTwoMinMembership == 0) 
				{
					setTwoMinMembership = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Membership;
				}
				else
				{
					setTwoMinMembership=setParams.SetTwoMinMembership;
				}
				if (setParams.SetTwoMinMinimum == 0) 
				{
					setTwoMinMinimum = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Minimum;
				}
				else
				{
					setTwoMinMinimum=setParams.SetTwoMinMinimum;
				}
				if (setParams.SetTwoMinNumber == 0) 
				{
					setTwoMinNumber = ((FuzzyNumber) fuzzySet.FuzzyArray[i]).Number;
				}
				else
				{
					setTwoMinNumber=setParams.SetTwoMinNumber;
				}

				for (int j = 0; j < this.Count; j++)
				{
					if (setParams.SetOneMaxMembership == 0) 
					{
						setOneMaxMembership =  ((FuzzyNumber) this.FuzzyArray[j]).Membership;
					}
					else
					{
						setOneMaxMembership=setParams.SetOneMaxMembership;
					}
					if (setParams.SetOneMaxMinimum == 0) 
					{
						setOneMaxMinimum = ((FuzzyNumber) this.FuzzyArray[j]).Minimum;
					}
					else
					{
						setOneMaxMinimum=setParams.SetOneMaxMinimum;
					}
					if (setParams.SetOneMaxNumber == 0) 
					{
						setOneMaxNumber = ((FuzzyNumber) this.FuzzyArray[j]).Number;
					}
					else
					{
						setOneMaxNumber=setParams.SetOneMaxNumber;
					}

					if (setParams.SetOneMinMaximum == 0) 
					{
						setOneMinMaximum = ((FuzzyNumber) this.FuzzyArray[j]).Maximum;
					}
					else
					{
						setOneMinMaximum=setParams.SetOneMinMaximum;
					}
					if (setParams.SetOneMaxMaximum == 0) 
					{
						setOneMaxMaximum = ((FuzzyNumber) this.FuzzyArray[j]).Maximum;
					}
					else
					{
						setOneMaxMaximum=setParams.SetOneMaxMaximum;
					}

					if (setParams.SetOneMinMembership == 0) 
					{
						setOneMinMembership = ((FuzzyNumber) this.FuzzyArray[j]).Membership;
					}
					else
					{
						setOneMinMembership=setParams.SetOneMinMembership;
					}
					if (setParams.SetOneMinMinimum == 0) 
					{
						setOneMinMinimum = ((FuzzyNumber) this.FuzzyArray[j]).Minimum;
					}
					else
					{
						setOneMinMinimum=setParams.SetOneMinMinimum;
					}
					if (setParams.SetOneMinNumber == 0) 
					{
						setOneMinNumber = ((FuzzyNumber) this.FuzzyArray[j]).Number;
					}
					else
					{
						setOneMinNumber=setParams.SetOneMinNumber;
					}

					// Same containment test as the first pass. Item i of the second set supplies
					// the SetTwo bounds and item j of this set supplies the SetOne bounds.
					if (setOneMinMaximum >= setTwoMinMaximum && 
						setOneMaxMaximum <= setTwoMaxMaximum && 
						setOneMinMembership >= setTwoMinMembership && 
						setOneMaxMembership <= setTwoMaxMembership && 
						setOneMinMinimum >= setTwoMinMinimum &&
						setOneMaxMinimum <= setTwoMaxMinimum && 
						setOneMinNumber >= setTwoMinNumber && 
						setOneMaxNumber <= setTwoMaxNumber)
					{
						FoundIt = true;
						j=Count;
					}
				}
				if (FoundIt == false) 
				{
					// Second-set items with no matching item in this set are appended after the
					// first-pass results.
					Result[Result.Count+1] = new FuzzyNumber((FuzzyNumber) fuzzySet.FuzzyArray[i]);
				}
			}

			return Result;
		}

	}
} 
