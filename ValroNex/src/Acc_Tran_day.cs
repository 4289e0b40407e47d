/*
 * Maps one row of the dbo.Acc_Tran_day table to an object for LINQ to SQL and reports every change
 * to its mapped values. A row is identified by five columns together: TranNumber, VoutcherTypeNo,
 * Vo_no, CompanyID and BranchID. Each property setter ignores a value equal to the current one.
 * Otherwise it runs its Changing hook, raises PropertyChanging, stores the value, raises
 * PropertyChanged with the property name and then runs its Changed hook. The Storage names on the
 * column attributes let LINQ to SQL fill the backing fields directly when it loads rows, so
 * loading raises none of these events.
 */
namespace ValroNex
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.Acc_Tran_day")]
	public partial class Acc_Tran_day : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared, read-only-in-practice argument object with an empty property name is passed
		/// for every PropertyChanging event. This avoids allocating on each set, and listeners
		/// learn only that some property of this object is about to change, not which one.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Backing fields hold the column values. A new instance starts with 0 in the non-nullable
		/// key numbers and null in every nullable number, date, flag and string until a setter or a
		/// query fills them.
		/// </summary>
		private double _TranNumber;
		
		private string _AccountDetailNO;
		
		private int _VoutcherTypeNo;
		
		private int _Vo_no;
		
		private System.Nullable<System.DateTime> _Vo_date;
		
		private System.Nullable<double> _Debt;
		
		private System.Nullable<double> _Credit;
		
		private System.Nullable<double> _C_Debt;
		
		private System.Nullable<double> _C_Credit;
		
		private string _Subject;
		
		private System.Nullable<int> _CostCenter;
		
		private System.Nullable<int> _TranType;
		
		private System.Nullable<int> _SalesMan;
		
		private System.Nullable<short> _Fix;
		
		private string _cname;
		
		private System.Nullable<int> _Month;
		
		private System.Nullable<int> _Year;
		
		private System.Nullable<int> _FixMonth;
		
		private System.Nullable<double> _CConverter;
		
		private System.Nullable<int> _CurrancyID;
		
		private System.Nullable<int> _TranStatusID;
		
		private System.Nullable<int> _UserTypeID;
		
		private int _CompanyID;
		
		private string _Fname1;
		
		private string _Fname2;
		
		private System.Nullable<bool> _First;
		
		private System.Nullable<bool> _last;
		
		private string _UserName;
		
		private int _BranchID;
		
		/// <summary>
		/// These partial hooks give another part of this partial class a place to react to creation
		/// and to each property change. A hook that no part implements does nothing, and its
		/// arguments are not evaluated.
		/// </summary>
		partial void OnCreated();
		partial void OnTranNumberChanging(double value);
		partial void OnTranNumberChanged();
		partial void OnAccountDetailNOChanging(string value);
		partial void OnAccountDetailNOChanged();
		partial void OnVoutcherTypeNoChanging(int value);
		partial void OnVoutcherTypeNoChanged();
		partial void OnVo_noChanging(int value);
		partial void OnVo_noChanged();
		partial void OnVo_dateChanging(System.Nullable<System.DateTime> value);
		partial void OnVo_dateChanged();
		partial void OnDebtChanging(System.Nullable<double> value);
		partial void OnDebtChanged();
		partial void OnCreditChanging(System.Nullable<double> value);
		partial void OnCreditChanged();
		partial void OnC_DebtChanging(System.Nullable<double> value);
		partial void OnC_DebtChanged();
		partial void OnC_CreditChanging(System.Nullable<double> value);
		partial void OnC_CreditChanged();
		partial void OnSubjectChanging(string value);
		partial void OnSubjectChanged();
		partial void OnCostCenterChanging(System.Nullable<int> value);
		partial void OnCostCenterChanged();
		partial void OnTranTypeChanging(System.Nullable<int> value);
		partial void OnTranTypeChanged();
		partial void OnSalesManChanging(System.Nullable<int> value);
		partial void OnSalesManChanged();
		partial void OnFixChanging(System.Nullable<short> value);
		partial void OnFixChanged();
		partial void OncnameChanging(string value);
		partial void OncnameChanged();
		partial void OnMonthChanging(System.Nullable<int> value);
		partial void OnMonthChanged();
		partial void OnYearChanging(System.Nullable<int> value);
		partial void OnYearChanged();
		partial void OnFixMonthChanging(System.Nullable<int> value);
		partial void OnFixMonthChanged();
		partial void OnCConverterChanging(System.Nullable<double> value);
		partial void OnCConverterChanged();
		partial void OnCurrancyIDChanging(System.Nullable<int> value);
		partial void OnCurrancyIDChanged();
		partial void OnTranStatusIDChanging(System.Nullable<int> value);
		partial void OnTranStatusIDChanged();
		partial void OnUserTypeIDChanging(System.Nullable<int> value);
		partial void OnUserTypeIDChanged();
		partial void OnCompanyIDChanging(int value);
		partial void OnCompanyIDChanged();
		partial void OnFname1Changing(string value);
		partial void OnFname1Changed();
		partial void OnFname2Changing(string value);
		partial void OnFname2Changed();
		partial void OnFirstChanging(System.Nullable<bool> value);
		partial void OnFirstChanged();
		partial void OnlastChanging(System.Nullable<bool> value);
		partial void OnlastChanged();
		partial void OnUserNameChanging(string value);
		partial void OnUserNameChanged();
		partial void OnBranchIDChanging(int value);
		partial void OnBranchIDChanged();
		
		/// <summary>
		/// Only runs the OnCreated hook; every field keeps its default value, so the five key
		/// columns read as zero until they are set.
		/// </summary>
		public Acc_Tran_day()
		{
			OnCreated();
		}
		
		/// <summary>
		/// This is the first of five key columns. Because it is a Float (double), key matching
		/// depends on exact floating-point equality: 12.0 and 12.000000001 are different keys.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_TranNumber", DbType="Float NOT NULL", IsPrimaryKey=true)]
		public double TranNumber
		{
			get
			{
				return this._TranNumber;
			}
			set
			{
				// The guard decides whether anything happens. Setting the current value again,
				// such as 5.0 over 5.0, raises no events and calls no hooks. NaN is never equal to
				// itself, so assigning NaN over NaN passes the guard and raises the events every
				// time.
				if ((this._TranNumber != value))
				{
					// The Changing hook runs before anything is notified or stored. If it throws,
					// the field keeps its old value and no event is raised. The Changed hook runs
					// last and sees the new value.
					this.OnTranNumberChanging(value);
					this.SendPropertyChanging();
					this._TranNumber = value;
					this.SendPropertyChanged("TranNumber");
					this.OnTranNumberChanged();
				}
			}
		}
		
		/// <summary>
		/// NVarChar(MAX) has no length limit, and the column allows NULL, so null is a valid value
		/// here.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetailNO", DbType="NVarChar(MAX)")]
		public string AccountDetailNO
		{
			get
			{
				return this._AccountDetailNO;
			}
			set
			{
				// C# string inequality compares content, so assigning a different string instance
				// with the same characters is treated as no change.
				if ((this._AccountDetailNO != value))
				{
					this.OnAccountDetailNOChanging(value);
					this.SendPropertyChanging();
					this._AccountDetailNO = value;
					this.SendPropertyChanged("AccountDetailNO");
					this.OnAccountDetailNOChanged();
				}
			}
		}
		
		/// <summary>
		/// The second key column. It is a plain int, so it is never null, and a new instance holds
		/// 0 here until it is set.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_VoutcherTypeNo", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int VoutcherTypeNo
		{
			get
			{
				return this._VoutcherTypeNo;
			}
			set
			{
				if ((this._VoutcherTypeNo != value))
				{
					this.OnVoutcherTypeNoChanging(value);
					this.SendPropertyChanging();
					this._VoutcherTypeNo = value;
					this.SendPropertyChanged("VoutcherTypeNo");
					this.OnVoutcherTypeNoChanged();
				}
			}
		}
		
		/// <summary>
		/// The third key column, stored as a non-nullable int.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Vo_no", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int Vo_no
		{
			get
			{
				return this._Vo_no;
			}
			set
			{
				if ((this._Vo_no != value))
				{
					this.OnVo_noChanging(value);
					this.SendPropertyChanging();
					this._Vo_no = value;
					this.SendPropertyChanged("Vo_no");
					this.OnVo_noChanged();
				}
			}
		}
		
		/// <summary>
		/// The column type is Date, so a time part in the DateTime is not kept by the database. A
		/// value set as 14:30 on some day comes back as midnight of that day after a reload.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Vo_date", DbType="Date")]
		public System.Nullable<System.DateTime> Vo_date
		{
			get
			{
				return this._Vo_date;
			}
			set
			{
				// The lifted nullable comparison treats null and null as equal and null against
				// any date as different. Clearing an already-null date therefore raises nothing.
				if ((this._Vo_date != value))
				{
					this.OnVo_dateChanging(value);
					this.SendPropertyChanging();
					this._Vo_date = value;
					this.SendPropertyChanged("Vo_date");
					this.OnVo_dateChanged();
				}
			}
		}
		
		/// <summary>
		/// Debt, Credit, C_Debt, C_Credit and CConverter are nullable doubles. Null (no value) and
		/// 0.0 count as different, so changing null to 0 raises the change events.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Debt", DbType="Float")]
		public System.Nullable<double> Debt
		{
			get
			{
				return this._Debt;
			}
			set
			{
				if ((this._Debt != value))
				{
					this.OnDebtChanging(value);
					this.SendPropertyChanging();
					this._Debt = value;
					this.SendPropertyChanged("Debt");
					this.OnDebtChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Credit", DbType="Float")]
		public System.Nullable<double> Credit
		{
			get
			{
				return this._Credit;
			}
			set
			{
				if ((this._Credit != value))
				{
					this.OnCreditChanging(value);
					this.SendPropertyChanging();
					this._Credit = value;
					this.SendPropertyChanged("Credit");
					this.OnCreditChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_C_Debt", DbType="Float")]
		public System.Nullable<double> C_Debt
		{
			get
			{
				return this._C_Debt;
			}
			set
			{
				if ((this._C_Debt != value))
				{
					this.OnC_DebtChanging(value);
					this.SendPropertyChanging();
					this._C_Debt = value;
					this.SendPropertyChanged("C_Debt");
					this.OnC_DebtChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_C_Credit", DbType="Float")]
		public System.Nullable<double> C_Credit
		{
			get
			{
				return this._C_Credit;
			}
			set
			{
				if ((this._C_Credit != value))
				{
					this.OnC_CreditChanging(value);
					this.SendPropertyChanging();
					this._C_Credit = value;
					this.SendPropertyChanged("C_Credit");
					this.OnC_CreditChanged();
				}
			}
		}
		
		/// <summary>
		/// UpdateCheck.Never keeps this NText column out of the WHERE clause LINQ to SQL builds for
		/// optimistic concurrency on update and delete. A concurrent edit of only this column is
		/// not detected, and the other mapped non-key columns are still compared.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Subject", DbType="NText", UpdateCheck=UpdateCheck.Never)]
		public string Subject
		{
			get
			{
				return this._Subject;
			}
			set
			{
				if ((this._Subject != value))
				{
					this.OnSubjectChanging(value);
					this.SendPropertyChanging();
					this._Subject = value;
					this.SendPropertyChanged("Subject");
					this.OnSubjectChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CostCenter", DbType="Int")]
		public System.Nullable<int> CostCenter
		{
			get
			{
				return this._CostCenter;
			}
			set
			{
				if ((this._CostCenter != value))
				{
					this.OnCostCenterChanging(value);
					this.SendPropertyChanging();
					this._CostCenter = value;
					this.SendPropertyChanged("CostCenter");
					this.OnCostCenterChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_TranType", DbType="Int")]
		public System.Nullable<int> TranType
		{
			get
			{
				return this._TranType;
			}
			set
			{
				if ((this._TranType != value))
				{
					this.OnTranTypeChanging(value);
					this.SendPropertyChanging();
					this._TranType = value;
					this.SendPropertyChanged("TranType");
					this.OnTranTypeChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_SalesMan", DbType="Int")]
		public System.Nullable<int> SalesMan
		{
			get
			{
				return this._SalesMan;
			}
			set
			{
				if ((this._SalesMan != value))
				{
					this.OnSalesManChanging(value);
					this.SendPropertyChanging();
					this._SalesMan = value;
					this.SendPropertyChanged("SalesMan");
					this.OnSalesManChanged();
				}
			}
		}
		
		/// <summary>
		/// SmallInt maps to short, so values outside -32768 to 32767 cannot be assigned.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Fix", DbType="SmallInt")]
		public System.Nullable<short> Fix
		{
			get
			{
				return this._Fix;
			}
			set
			{
				if ((this._Fix != value))
				{
					this.OnFixChanging(value);
					this.SendPropertyChanging();
					this._Fix = value;
					this.SendPropertyChanged("Fix");
					this.OnFixChanged();
				}
			}
		}
		
		/// <summary>
		/// The setter does not check length. The 100-character limit of the column is met only when
		/// changes are written to the database.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_cname", DbType="NVarChar(100)")]
		public string cname
		{
			get
			{
				return this._cname;
			}
			set
			{
				// Same content-based string comparison as the other text properties: a change of
				// letter case, such as "a" to "A", counts as a change.
				if ((this._cname != value))
				{
					this.OncnameChanging(value);
					this.SendPropertyChanging();
					this._cname = value;
					this.SendPropertyChanged("cname");
					this.OncnameChanged();
				}
			}
		}
		
		/// <summary>
		/// Month, Year and FixMonth are plain nullable ints with no range check here, so values
		/// such as 13 or -1 are stored as given.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Month", DbType="Int")]
		public System.Nullable<int> Month
		{
			get
			{
				return this._Month;
			}
			set
			{
				if ((this._Month != value))
				{
					this.OnMonthChanging(value);
					this.SendPropertyChanging();
					this._Month = value;
					this.SendPropertyChanged("Month");
					this.OnMonthChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Year", DbType="Int")]
		public System.Nullable<int> Year
		{
			get
			{
				return this._Year;
			}
			set
			{
				if ((this._Year != value))
				{
					this.OnYearChanging(value);
					this.SendPropertyChanging();
					this._Year = value;
					this.SendPropertyChanged("Year");
					this.OnYearChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_FixMonth", DbType="Int")]
		public System.Nullable<int> FixMonth
		{
			get
			{
				return this._FixMonth;
			}
			set
			{
				if ((this._FixMonth != value))
				{
					this.OnFixMonthChanging(value);
					this.SendPropertyChanging();
					this._FixMonth = value;
					this.SendPropertyChanged("FixMonth");
					this.OnFixMonthChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CConverter", DbType="Float")]
		public System.Nullable<double> CConverter
		{
			get
			{
				return this._CConverter;
			}
			set
			{
				if ((this._CConverter != value))
				{
					this.OnCConverterChanging(value);
					this.SendPropertyChanging();
					this._CConverter = value;
					this.SendPropertyChanged("CConverter");
					this.OnCConverterChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CurrancyID", DbType="Int")]
		public System.Nullable<int> CurrancyID
		{
			get
			{
				return this._CurrancyID;
			}
			set
			{
				if ((this._CurrancyID != value))
				{
					this.OnCurrancyIDChanging(value);
					this.SendPropertyChanging();
					this._CurrancyID = value;
					this.SendPropertyChanged("CurrancyID");
					this.OnCurrancyIDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_TranStatusID", DbType="Int")]
		public System.Nullable<int> TranStatusID
		{
			get
			{
				return this._TranStatusID;
			}
			set
			{
				if ((this._TranStatusID != value))
				{
					this.OnTranStatusIDChanging(value);
					this.SendPropertyChanging();
					this._TranStatusID = value;
					this.SendPropertyChanged("TranStatusID");
					this.OnTranStatusIDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_UserTypeID", DbType="Int")]
		public System.Nullable<int> UserTypeID
		{
			get
			{
				return this._UserTypeID;
			}
			set
			{
				if ((this._UserTypeID != value))
				{
					this.OnUserTypeIDChanging(value);
					this.SendPropertyChanging();
					this._UserTypeID = value;
					this.SendPropertyChanged("UserTypeID");
					this.OnUserTypeIDChanged();
				}
			}
		}
		
		/// <summary>
		/// The fourth key column, again non-nullable, and it starts at 0 on a new instance.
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
					this.OnCompanyIDChanging(value);
					this.SendPropertyChanging();
					this._CompanyID = value;
					this.SendPropertyChanged("CompanyID");
					this.OnCompanyIDChanged();
				}
			}
		}
		
		/// <summary>
		/// Fname1, Fname2 and UserName share the NVarChar(200) mapping. As with cname, the length
		/// limit is not checked in the setter.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Fname1", DbType="NVarChar(200)")]
		public string Fname1
		{
			get
			{
				return this._Fname1;
			}
			set
			{
				if ((this._Fname1 != value))
				{
					this.OnFname1Changing(value);
					this.SendPropertyChanging();
					this._Fname1 = value;
					this.SendPropertyChanged("Fname1");
					this.OnFname1Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Fname2", DbType="NVarChar(200)")]
		public string Fname2
		{
			get
			{
				return this._Fname2;
			}
			set
			{
				if ((this._Fname2 != value))
				{
					this.OnFname2Changing(value);
					this.SendPropertyChanging();
					this._Fname2 = value;
					this.SendPropertyChanged("Fname2");
					this.OnFname2Changed();
				}
			}
		}
		
		/// <summary>
		/// First and last are nullable bits, so each has three states: true, false and null. Null
		/// is different from false.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_First", DbType="Bit")]
		public System.Nullable<bool> First
		{
			get
			{
				return this._First;
			}
			set
			{
				if ((this._First != value))
				{
					this.OnFirstChanging(value);
					this.SendPropertyChanging();
					this._First = value;
					this.SendPropertyChanged("First");
					this.OnFirstChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_last", DbType="Bit")]
		public System.Nullable<bool> last
		{
			get
			{
				return this._last;
			}
			set
			{
				if ((this._last != value))
				{
					this.OnlastChanging(value);
					this.SendPropertyChanging();
					this._last = value;
					this.SendPropertyChanged("last");
					this.OnlastChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_UserName", DbType="NVarChar(200)")]
		public string UserName
		{
			get
			{
				return this._UserName;
			}
			set
			{
				if ((this._UserName != value))
				{
					this.OnUserNameChanging(value);
					this.SendPropertyChanging();
					this._UserName = value;
					this.SendPropertyChanged("UserName");
					this.OnUserNameChanged();
				}
			}
		}
		
		/// <summary>
		/// The fifth and last key column. A row is identified only by all five keys together, so
		/// two rows may share this value as long as another key column differs.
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
					this.OnBranchIDChanging(value);
					this.SendPropertyChanging();
					this._BranchID = value;
					this.SendPropertyChanged("BranchID");
					this.OnBranchIDChanged();
				}
			}
		}
		
		/// <summary>
		/// LINQ to SQL change tracking listens to this event to take a copy of the original values
		/// before the first change. For that reason, every setter raises it before assigning the
		/// field.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Raised after the field holds its new value and carries the property name, such as
		/// "Debt". Bound UI or other listeners can use it to reread only that property.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Does nothing when no handler is attached. Otherwise it passes the shared empty-name
		/// argument object, so handlers cannot tell which property is changing.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Unlike the changing event, this creates a new argument object on each call so it can
		/// carry the name passed by the setter. That name is the property name as written in the
		/// setter, such as "cname" or "last".
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
