#pragma warning disable 1591

namespace ValroNex
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	/// <summary>
	/// Entity for the account-detail table. Its identity is the composite of AccountDetailID,
	/// CompanyID and BranchID, so two rows may share an AccountDetailID when they belong to
	/// different companies or branches. The two change-notification interfaces let a DataContext
	/// learn about edits through events instead of comparing every field against a kept copy.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.Acc_AccountDetail")]
	public class Acc_AccountDetail : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared, read-only-in-practice instance with an empty property name is passed on
		/// every PropertyChanging raise. This avoids an allocation per set, but it also means a
		/// PropertyChanging listener is never told which property is about to change.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Backing fields hold the column values. Reference and nullable fields start as null and
		/// the two plain int fields start as 0 until a setter or the DataContext's materializer
		/// fills them.
		/// </summary>
		private string _AccountDetailID;
		
		private string _AccountDetailMaxID;
		
		private string _AccountChartID;
		
		private string _AccountDetailNameEn;
		
		private string _AccountDetailNameAr;
		
		private string _AccountType;
		
		private System.Nullable<int> _AccountTypeCust;
		
		private System.Nullable<bool> _AccountDetailExp;
		
		private System.Nullable<double> _AccountDetaiBalance;
		
		private System.Nullable<double> _AccountDetaiBalanceCurrency;
		
		private System.Nullable<int> _AccountDetaiAge;
		
		private string _AccountDetaiNotes;
		
		private System.Nullable<int> _AccountDetaiSalesMan;
		
		private System.Nullable<int> _CurrencyID;
		
		private string _Cust_Tel;
		
		private string _Cust_Box;
		
		private string _Cust_Addres;
		
		private System.Nullable<double> _Cust_Max;
		
		private System.Nullable<bool> _Cust_Max_ok;
		
		private System.Nullable<int> _RegionID;
		
		private System.Nullable<double> _AccountDetailBudget;
		
		private System.Nullable<double> _AccountDetaiConvertor;
		
		private System.Nullable<int> _CostCenterID;
		
		private System.Nullable<bool> _TypeAccount;
		
		private System.Nullable<bool> _AccountCust;
		
		private System.Nullable<int> _CompanyType;
		
		private string _CRno;
		
		private string _BuildingNationalID;
		
		private System.Nullable<System.DateTime> _RegistrationDate;
		
		private string _ResponsiblePerson;
		
		private string _Phone2;
		
		private string _Fax;
		
		private string _Email;
		
		private System.Nullable<System.DateTime> _dateCRno;
		
		private string _CommName;
		
		private System.Nullable<System.DateTime> _CommNameDate;
		
		private string _CommBrand;
		
		private System.Nullable<System.DateTime> _CommBrandDate;
		
		private string _CompanyTaxNumber;
		
		private System.Nullable<bool> _DisableAccount;
		
		private System.Nullable<bool> _IsReceivable;
		
		private System.Nullable<bool> _ISCheck;
		
		private string _Cust_PostalCode;
		
		private string _Cust_Website;
		
		private System.Nullable<int> _AccountTypeID;
		
		private System.Nullable<int> _BudgetIncome;
		
		private System.Nullable<int> _DeptOrCredit;
		
		/// <summary>
		/// Non-nullable, so an entity built with the constructor has CompanyID 0 until it is
		/// assigned. Nothing here generates the value.
		/// </summary>
		private int _CompanyID;
		
		private int _BranchID;

		/// <summary>
		/// Leaves every field at its default. Callers must set at least the key columns and the NOT
		/// NULL name columns before inserting.
		/// </summary>
		public Acc_AccountDetail()
		{
		}
		
		/// <summary>
		/// First part of the composite key, stored as NVarChar(450). Changing a key member of an
		/// entity already tracked by a DataContext is refused by LINQ to SQL when changes are
		/// submitted. Set it before attaching or inserting.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetailID", DbType="NVarChar(450) NOT NULL", CanBeNull=false, IsPrimaryKey=true)]
		public string AccountDetailID
		{
			// Returns the stored field directly. There is no lazy loading or conversion in any
			// getter of this class.
			get
			{
				return this._AccountDetailID;
			}
			// String inequality here compares contents, so assigning an equal string held in a
			// different instance raises no events. Assigning null over a non-null value, or the
			// reverse, counts as a change.
			set
			{
				if ((this._AccountDetailID != value))
				{
					// Raised before the assignment, so a listener still reads the old value at
					// this point. This is when a change tracker can take its snapshot of the
					// original.
					this.SendPropertyChanging();
					this._AccountDetailID = value;
					// Raised after the assignment, with the property name, so bound listeners
					// re-read the new value.
					this.SendPropertyChanged("AccountDetailID");
				}
			}
		}
		
		/// <summary>
		/// The column allows at most 4 characters. The setter does not check length, so a longer
		/// string is accepted in memory and only fails when the database receives it.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetailMaxID", DbType="NVarChar(4)")]
		public string AccountDetailMaxID
		{
			get
			{
				return this._AccountDetailMaxID;
			}
			set
			{
				if ((this._AccountDetailMaxID != value))
				{
					this.SendPropertyChanging();
					this._AccountDetailMaxID = value;
					this.SendPropertyChanged("AccountDetailMaxID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountChartID", DbType="NVarChar(MAX)")]
		public string AccountChartID
		{
			get
			{
				return this._AccountChartID;
			}
			set
			{
				if ((this._AccountChartID != value))
				{
					this.SendPropertyChanging();
					this._AccountChartID = value;
					this.SendPropertyChanged("AccountChartID");
				}
			}
		}
		
		/// <summary>
		/// Mapped NOT NULL with CanBeNull=false. The setter itself accepts null and raises events
		/// as usual, so a missing name surfaces only when the row is written.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetailNameEn", DbType="NVarChar(200) NOT NULL", CanBeNull=false)]
		public string AccountDetailNameEn
		{
			get
			{
				return this._AccountDetailNameEn;
			}
			set
			{
				if ((this._AccountDetailNameEn != value))
				{
					this.SendPropertyChanging();
					this._AccountDetailNameEn = value;
					this.SendPropertyChanged("AccountDetailNameEn");
				}
			}
		}
		
		/// <summary>
		/// Same NOT NULL rule as the English name. Both name columns must be filled for an insert
		/// to pass the database constraint.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetailNameAr", DbType="NVarChar(200) NOT NULL", CanBeNull=false)]
		public string AccountDetailNameAr
		{
			get
			{
				return this._AccountDetailNameAr;
			}
			set
			{
				if ((this._AccountDetailNameAr != value))
				{
					this.SendPropertyChanging();
					this._AccountDetailNameAr = value;
					this.SendPropertyChanged("AccountDetailNameAr");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountType", DbType="NVarChar(MAX)")]
		public string AccountType
		{
			get
			{
				return this._AccountType;
			}
			set
			{
				if ((this._AccountType != value))
				{
					this.SendPropertyChanging();
					this._AccountType = value;
					this.SendPropertyChanged("AccountType");
				}
			}
		}
		
		/// <summary>
		/// Nullable int setters use lifted comparison. For example, null to 3 compares as unequal
		/// and fires both events. Setting 3 again compares as equal and does nothing. Setting null
		/// when already null also does nothing.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountTypeCust", DbType="Int")]
		public System.Nullable<int> AccountTypeCust
		{
			get
			{
				return this._AccountTypeCust;
			}
			set
			{
				if ((this._AccountTypeCust != value))
				{
					this.SendPropertyChanging();
					this._AccountTypeCust = value;
					this.SendPropertyChanged("AccountTypeCust");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetailExp", DbType="Bit")]
		public System.Nullable<bool> AccountDetailExp
		{
			get
			{
				return this._AccountDetailExp;
			}
			set
			{
				if ((this._AccountDetailExp != value))
				{
					this.SendPropertyChanging();
					this._AccountDetailExp = value;
					this.SendPropertyChanged("AccountDetailExp");
				}
			}
		}
		
		/// <summary>
		/// Floating-point comparison governs change detection. For example, 5.0 over 5.0 is equal
		/// and silent, while 5.0 over 5.000001 fires events. Because NaN never equals itself,
		/// assigning NaN over NaN raises both events every time.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetaiBalance", DbType="Float")]
		public System.Nullable<double> AccountDetaiBalance
		{
			get
			{
				return this._AccountDetaiBalance;
			}
			set
			{
				if ((this._AccountDetaiBalance != value))
				{
					this.SendPropertyChanging();
					this._AccountDetaiBalance = value;
					this.SendPropertyChanged("AccountDetaiBalance");
				}
			}
		}
		
		/// <summary>
		/// Same double semantics as the balance property. Whether a stored null differs from 0 is
		/// up to the callers, since the setter treats them as different values.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetaiBalanceCurrency", DbType="Float")]
		public System.Nullable<double> AccountDetaiBalanceCurrency
		{
			get
			{
				return this._AccountDetaiBalanceCurrency;
			}
			set
			{
				if ((this._AccountDetaiBalanceCurrency != value))
				{
					this.SendPropertyChanging();
					this._AccountDetaiBalanceCurrency = value;
					this.SendPropertyChanged("AccountDetaiBalanceCurrency");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetaiAge", DbType="Int")]
		public System.Nullable<int> AccountDetaiAge
		{
			get
			{
				return this._AccountDetaiAge;
			}
			set
			{
				if ((this._AccountDetaiAge != value))
				{
					this.SendPropertyChanging();
					this._AccountDetaiAge = value;
					this.SendPropertyChanged("AccountDetaiAge");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetaiNotes", DbType="NVarChar(200)")]
		public string AccountDetaiNotes
		{
			get
			{
				return this._AccountDetaiNotes;
			}
			set
			{
				if ((this._AccountDetaiNotes != value))
				{
					this.SendPropertyChanging();
					this._AccountDetaiNotes = value;
					this.SendPropertyChanged("AccountDetaiNotes");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetaiSalesMan", DbType="Int")]
		public System.Nullable<int> AccountDetaiSalesMan
		{
			get
			{
				return this._AccountDetaiSalesMan;
			}
			set
			{
				if ((this._AccountDetaiSalesMan != value))
				{
					this.SendPropertyChanging();
					this._AccountDetaiSalesMan = value;
					this.SendPropertyChanged("AccountDetaiSalesMan");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CurrencyID", DbType="Int")]
		public System.Nullable<int> CurrencyID
		{
			get
			{
				return this._CurrencyID;
			}
			set
			{
				if ((this._CurrencyID != value))
				{
					this.SendPropertyChanging();
					this._CurrencyID = value;
					this.SendPropertyChanged("CurrencyID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cust_Tel", DbType="NVarChar(50)")]
		public string Cust_Tel
		{
			get
			{
				return this._Cust_Tel;
			}
			set
			{
				if ((this._Cust_Tel != value))
				{
					this.SendPropertyChanging();
					this._Cust_Tel = value;
					this.SendPropertyChanged("Cust_Tel");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cust_Box", DbType="NVarChar(50)")]
		public string Cust_Box
		{
			get
			{
				return this._Cust_Box;
			}
			set
			{
				if ((this._Cust_Box != value))
				{
					this.SendPropertyChanging();
					this._Cust_Box = value;
					this.SendPropertyChanged("Cust_Box");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cust_Addres", DbType="NVarChar(200)")]
		public string Cust_Addres
		{
			get
			{
				return this._Cust_Addres;
			}
			set
			{
				if ((this._Cust_Addres != value))
				{
					this.SendPropertyChanging();
					this._Cust_Addres = value;
					this.SendPropertyChanged("Cust_Addres");
				}
			}
		}
		
		/// <summary>
		/// Same Float mapping and change test as the balance properties. Null and 0 are distinct
		/// here too.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cust_Max", DbType="Float")]
		public System.Nullable<double> Cust_Max
		{
			get
			{
				return this._Cust_Max;
			}
			set
			{
				if ((this._Cust_Max != value))
				{
					this.SendPropertyChanging();
					this._Cust_Max = value;
					this.SendPropertyChanged("Cust_Max");
				}
			}
		}
		
		/// <summary>
		/// Nullable bool gives three states (null, true, false). Moving between any two of them
		/// counts as a change and raises both events.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cust_Max_ok", DbType="Bit")]
		public System.Nullable<bool> Cust_Max_ok
		{
			get
			{
				return this._Cust_Max_ok;
			}
			set
			{
				if ((this._Cust_Max_ok != value))
				{
					this.SendPropertyChanging();
					this._Cust_Max_ok = value;
					this.SendPropertyChanged("Cust_Max_ok");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_RegionID", DbType="Int")]
		public System.Nullable<int> RegionID
		{
			get
			{
				return this._RegionID;
			}
			set
			{
				if ((this._RegionID != value))
				{
					this.SendPropertyChanging();
					this._RegionID = value;
					this.SendPropertyChanged("RegionID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetailBudget", DbType="Float")]
		public System.Nullable<double> AccountDetailBudget
		{
			get
			{
				return this._AccountDetailBudget;
			}
			set
			{
				if ((this._AccountDetailBudget != value))
				{
					this.SendPropertyChanging();
					this._AccountDetailBudget = value;
					this.SendPropertyChanged("AccountDetailBudget");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetaiConvertor", DbType="Float")]
		public System.Nullable<double> AccountDetaiConvertor
		{
			get
			{
				return this._AccountDetaiConvertor;
			}
			set
			{
				if ((this._AccountDetaiConvertor != value))
				{
					this.SendPropertyChanging();
					this._AccountDetaiConvertor = value;
					this.SendPropertyChanged("AccountDetaiConvertor");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CostCenterID", DbType="Int")]
		public System.Nullable<int> CostCenterID
		{
			get
			{
				return this._CostCenterID;
			}
			set
			{
				if ((this._CostCenterID != value))
				{
					this.SendPropertyChanging();
					this._CostCenterID = value;
					this.SendPropertyChanged("CostCenterID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_TypeAccount", DbType="Bit")]
		public System.Nullable<bool> TypeAccount
		{
			get
			{
				return this._TypeAccount;
			}
			set
			{
				if ((this._TypeAccount != value))
				{
					this.SendPropertyChanging();
					this._TypeAccount = value;
					this.SendPropertyChanged("TypeAccount");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountCust", DbType="Bit")]
		public System.Nullable<bool> AccountCust
		{
			get
			{
				return this._AccountCust;
			}
			set
			{
				if ((this._AccountCust != value))
				{
					this.SendPropertyChanging();
					this._AccountCust = value;
					this.SendPropertyChanged("AccountCust");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CompanyType", DbType="Int")]
		public System.Nullable<int> CompanyType
		{
			get
			{
				return this._CompanyType;
			}
			set
			{
				if ((this._CompanyType != value))
				{
					this.SendPropertyChanging();
					this._CompanyType = value;
					this.SendPropertyChanged("CompanyType");
				}
			}
		}
		
		/// <summary>
		/// Maps to NVarChar(MAX), so unlike the 4-, 50- and 200-character columns there is no
		/// practical length limit to respect when assigning.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CRno", DbType="NVarChar(MAX)")]
		public string CRno
		{
			get
			{
				return this._CRno;
			}
			set
			{
				if ((this._CRno != value))
				{
					this.SendPropertyChanging();
					this._CRno = value;
					this.SendPropertyChanged("CRno");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_BuildingNationalID", DbType="NVarChar(MAX)")]
		public string BuildingNationalID
		{
			get
			{
				return this._BuildingNationalID;
			}
			set
			{
				if ((this._BuildingNationalID != value))
				{
					this.SendPropertyChanging();
					this._BuildingNationalID = value;
					this.SendPropertyChanged("BuildingNationalID");
				}
			}
		}
		
		/// <summary>
		/// Nullable DateTime compares by value, including the time part. Two dates on the same day
		/// but with different times count as a change.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_RegistrationDate", DbType="DateTime")]
		public System.Nullable<System.DateTime> RegistrationDate
		{
			get
			{
				return this._RegistrationDate;
			}
			set
			{
				if ((this._RegistrationDate != value))
				{
					this.SendPropertyChanging();
					this._RegistrationDate = value;
					this.SendPropertyChanged("RegistrationDate");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ResponsiblePerson", DbType="NVarChar(MAX)")]
		public string ResponsiblePerson
		{
			get
			{
				return this._ResponsiblePerson;
			}
			set
			{
				if ((this._ResponsiblePerson != value))
				{
					this.SendPropertyChanging();
					this._ResponsiblePerson = value;
					this.SendPropertyChanged("ResponsiblePerson");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Phone2", DbType="NVarChar(MAX)")]
		public string Phone2
		{
			get
			{
				return this._Phone2;
			}
			set
			{
				if ((this._Phone2 != value))
				{
					this.SendPropertyChanging();
					this._Phone2 = value;
					this.SendPropertyChanged("Phone2");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Fax", DbType="NVarChar(MAX)")]
		public string Fax
		{
			get
			{
				return this._Fax;
			}
			set
			{
				if ((this._Fax != value))
				{
					this.SendPropertyChanging();
					this._Fax = value;
					this.SendPropertyChanged("Fax");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Email", DbType="NVarChar(MAX)")]
		public string Email
		{
			get
			{
				return this._Email;
			}
			set
			{
				if ((this._Email != value))
				{
					this.SendPropertyChanging();
					this._Email = value;
					this.SendPropertyChanged("Email");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_dateCRno", DbType="DateTime")]
		public System.Nullable<System.DateTime> dateCRno
		{
			get
			{
				return this._dateCRno;
			}
			set
			{
				if ((this._dateCRno != value))
				{
					this.SendPropertyChanging();
					this._dateCRno = value;
					this.SendPropertyChanged("dateCRno");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CommName", DbType="NVarChar(MAX)")]
		public string CommName
		{
			get
			{
				return this._CommName;
			}
			set
			{
				if ((this._CommName != value))
				{
					this.SendPropertyChanging();
					this._CommName = value;
					this.SendPropertyChanged("CommName");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CommNameDate", DbType="DateTime")]
		public System.Nullable<System.DateTime> CommNameDate
		{
			get
			{
				return this._CommNameDate;
			}
			set
			{
				if ((this._CommNameDate != value))
				{
					this.SendPropertyChanging();
					this._CommNameDate = value;
					this.SendPropertyChanged("CommNameDate");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CommBrand", DbType="NVarChar(MAX)")]
		public string CommBrand
		{
			get
			{
				return this._CommBrand;
			}
			set
			{
				if ((this._CommBrand != value))
				{
					this.SendPropertyChanging();
					this._CommBrand = value;
					this.SendPropertyChanged("CommBrand");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CommBrandDate", DbType="DateTime")]
		public System.Nullable<System.DateTime> CommBrandDate
		{
			get
			{
				return this._CommBrandDate;
			}
			set
			{
				if ((this._CommBrandDate != value))
				{
					this.SendPropertyChanging();
					this._CommBrandDate = value;
					this.SendPropertyChanged("CommBrandDate");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CompanyTaxNumber", DbType="NVarChar(MAX)")]
		public string CompanyTaxNumber
		{
			get
			{
				return this._CompanyTaxNumber;
			}
			set
			{
				if ((this._CompanyTaxNumber != value))
				{
					this.SendPropertyChanging();
					this._CompanyTaxNumber = value;
					this.SendPropertyChanged("CompanyTaxNumber");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_DisableAccount", DbType="Bit")]
		public System.Nullable<bool> DisableAccount
		{
			get
			{
				return this._DisableAccount;
			}
			set
			{
				if ((this._DisableAccount != value))
				{
					this.SendPropertyChanging();
					this._DisableAccount = value;
					this.SendPropertyChanged("DisableAccount");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_IsReceivable", DbType="Bit")]
		public System.Nullable<bool> IsReceivable
		{
			get
			{
				return this._IsReceivable;
			}
			set
			{
				if ((this._IsReceivable != value))
				{
					this.SendPropertyChanging();
					this._IsReceivable = value;
					this.SendPropertyChanged("IsReceivable");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ISCheck", DbType="Bit")]
		public System.Nullable<bool> ISCheck
		{
			get
			{
				return this._ISCheck;
			}
			set
			{
				if ((this._ISCheck != value))
				{
					this.SendPropertyChanging();
					this._ISCheck = value;
					this.SendPropertyChanged("ISCheck");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cust_PostalCode", DbType="NVarChar(50)")]
		public string Cust_PostalCode
		{
			get
			{
				return this._Cust_PostalCode;
			}
			set
			{
				if ((this._Cust_PostalCode != value))
				{
					this.SendPropertyChanging();
					this._Cust_PostalCode = value;
					this.SendPropertyChanged("Cust_PostalCode");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Cust_Website", DbType="NVarChar(200)")]
		public string Cust_Website
		{
			get
			{
				return this._Cust_Website;
			}
			set
			{
				if ((this._Cust_Website != value))
				{
					this.SendPropertyChanging();
					this._Cust_Website = value;
					this.SendPropertyChanged("Cust_Website");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountTypeID", DbType="Int")]
		public System.Nullable<int> AccountTypeID
		{
			get
			{
				return this._AccountTypeID;
			}
			set
			{
				if ((this._AccountTypeID != value))
				{
					this.SendPropertyChanging();
					this._AccountTypeID = value;
					this.SendPropertyChanged("AccountTypeID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_BudgetIncome", DbType="Int")]
		public System.Nullable<int> BudgetIncome
		{
			get
			{
				return this._BudgetIncome;
			}
			set
			{
				if ((this._BudgetIncome != value))
				{
					this.SendPropertyChanging();
					this._BudgetIncome = value;
					this.SendPropertyChanged("BudgetIncome");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_DeptOrCredit", DbType="Int")]
		public System.Nullable<int> DeptOrCredit
		{
			get
			{
				return this._DeptOrCredit;
			}
			set
			{
				if ((this._DeptOrCredit != value))
				{
					this.SendPropertyChanging();
					this._DeptOrCredit = value;
					this.SendPropertyChanged("DeptOrCredit");
				}
			}
		}
		
		/// <summary>
		/// Second part of the composite key. Because it is a non-nullable int, 0 is a valid key
		/// value as far as this class is concerned, so a forgotten assignment still passes the NOT
		/// NULL column.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CompanyID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int CompanyID
		{
			get
			{
				return this._CompanyID;
			}
			set
			{
				if ((this._CompanyID != value))
				{
					this.SendPropertyChanging();
					this._CompanyID = value;
					this.SendPropertyChanged("CompanyID");
				}
			}
		}
		
		/// <summary>
		/// Third part of the composite key, with the same default-0 behaviour as CompanyID. Keep
		/// all three key members stable once the entity is tracked.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_BranchID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int BranchID
		{
			get
			{
				return this._BranchID;
			}
			set
			{
				if ((this._BranchID != value))
				{
					this.SendPropertyChanging();
					this._BranchID = value;
					this.SendPropertyChanged("BranchID");
				}
			}
		}
		
		/// <summary>
		/// Subscribed to by a DataContext that tracks this entity. Every raise carries the shared
		/// empty-name arguments.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Carries the specific property name, so UI bindings and other listeners can react to a
		/// single column.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Protected and virtual, so a derived entity can intercept or extend the notification.
		/// Skips the raise when no handler is attached, which makes setting properties on an
		/// untracked entity cost only the comparison.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				// Passes the static empty-name arguments rather than creating new ones per call.
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Called by each setter with that property's name, spelled to match the property. Renaming
		/// a property without updating this string would notify listeners about a name that no
		/// longer exists.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				// Allocates fresh event arguments on each raise, because each carries a different
				// property name.
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}

    /// <summary>
    /// LINQ to SQL context for this program's tables. The attribute gives the database name the
    /// mapping describes. Entities are tracked per context instance, and queries, identity
    /// resolution and SubmitChanges all work within one instance.
    /// </summary>
    [global::System.Data.Linq.Mapping.DatabaseAttribute(Name = "mass2018")]
    public class DBPOSDataContext : System.Data.Linq.DataContext
    {
        /// <summary>
        /// Built once per application domain and reused by the constructors that take no mapping
        /// argument. This way the attribute metadata of the entity classes is read and cached only
        /// once rather than per context.
        /// </summary>
        private static System.Data.Linq.Mapping.MappingSource mappingSource = new AttributeMappingSource();
        /// <summary>
        /// Takes its connection string from the application settings, so changing the target
        /// database needs no code change here.
        /// </summary>
        public DBPOSDataContext() :
                base(global::ValroNex.Properties.Settings.Default.mass2018ConnectionString, mappingSource)
        {
        }

        /// <summary>
        /// Accepts an explicit connection string or file path while still using the shared static
        /// attribute mapping.
        /// </summary>
        public DBPOSDataContext(string connection) :
                base(connection, mappingSource)
        {
        }

        /// <summary>
        /// Uses an existing connection object. The context works on that connection rather than
        /// opening one from a string.
        /// </summary>
        public DBPOSDataContext(System.Data.IDbConnection connection) :
                base(connection, mappingSource)
        {
        }

        /// <summary>
        /// The mappingSource parameter shadows the static field inside this constructor, so the
        /// caller's mapping is used instead of the shared attribute one.
        /// </summary>
        public DBPOSDataContext(string connection, System.Data.Linq.Mapping.MappingSource mappingSource) :
                base(connection, mappingSource)
        {
        }

        /// <summary>
        /// Same shadowing as the previous overload, combined with an existing connection object.
        /// </summary>
        public DBPOSDataContext(System.Data.IDbConnection connection, System.Data.Linq.Mapping.MappingSource mappingSource) :
                base(connection, mappingSource)
        {
        }

        /// <summary>
        /// Each table property calls GetTable on every access. LINQ to SQL returns the same
        /// Table&lt;T&gt; for a given context, so repeated access does not multiply tracking.
        /// Acc_AccountDetail has no property here but carries a Table attribute, so
        /// GetTable&lt;Acc_AccountDetail&gt;() can reach it.
        /// </summary>
        public System.Data.Linq.Table<MasterPurchase> MasterPurchases
        {
            get
            {
                return this.GetTable<MasterPurchase>();
            }
        }

        /// <summary>
        /// Same GetTable pattern as above. Queries built on it run only when enumerated.
        /// </summary>
        public System.Data.Linq.Table<MasterInvoice> MasterInvoices
        {
            get
            {
                return this.GetTable<MasterInvoice>();
            }
        }

        public System.Data.Linq.Table<SlaveInv> SlaveInvs
        {
            get
            {
                return this.GetTable<SlaveInv>();
            }
        }

        public System.Data.Linq.Table<SlavePurchase> SlavePurchases
        {
            get
            {
                return this.GetTable<SlavePurchase>();
            }
        }

        /// <summary>
        /// Same GetTable pattern. Objects inserted into this table are written only when
        /// SubmitChanges is called on the same context.
        /// </summary>
        public System.Data.Linq.Table<Tbl_TransSale> Tbl_TransSales
        {
            get
            {
                return this.GetTable<Tbl_TransSale>();
            }
        }

        public System.Data.Linq.Table<SettingAccount> SettingAccounts
        {
            get
            {
                return this.GetTable<SettingAccount>();
            }
        }

        public System.Data.Linq.Table<Tbl_PurchaseTran> Tbl_PurchaseTrans
        {
            get
            {
                return this.GetTable<Tbl_PurchaseTran>();
            }
        }

        public System.Data.Linq.Table<MasterReturnsProduct> MasterReturnsProducts
        {
            get
            {
                return this.GetTable<MasterReturnsProduct>();
            }
        }

        public System.Data.Linq.Table<SlaveReturnsProduct> SlaveReturnsProducts
        {
            get
            {
                return this.GetTable<SlaveReturnsProduct>();
            }
        }

        /// <summary>
        /// This property's name matches its entity type name, unlike the plural names of the
        /// others. It is still a Table&lt;Suppliers&gt; obtained the same way.
        /// </summary>
        public System.Data.Linq.Table<Suppliers> Suppliers
        {
            get
            {
                return this.GetTable<Suppliers>();
            }
        }
    }
}
#pragma warning restore 1591
