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
	/// Names the database for this mapping; the table and column mappings themselves come from the
	/// attributes on the entity classes.
	/// </summary>
	[global::System.Data.Linq.Mapping.DatabaseAttribute(Name="b5acc")]
	public class DBAccDataContext : System.Data.Linq.DataContext
	{
		
		/// <summary>
		/// One AttributeMappingSource is shared by every instance built with the first two
		/// constructors, so the attribute mapping is read once and reused instead of being rebuilt
		/// for each context.
		/// </summary>
		private static System.Data.Linq.Mapping.MappingSource mappingSource = new AttributeMappingSource();
		
		/// <summary>
		/// The string goes straight to DataContext, which accepts a connection string or a database
		/// file path and opens and closes that connection itself as queries run.
		/// </summary>
		public DBAccDataContext(string connection) : 
				base(connection, mappingSource)
		{
		}
		
		/// <summary>
		/// With an existing IDbConnection the context works over that connection object, so the
		/// caller keeps control of its lifetime; mapping still comes from the shared attribute
		/// source.
		/// </summary>
		public DBAccDataContext(System.Data.IDbConnection connection) : 
				base(connection, mappingSource)
		{
		}
		
		/// <summary>
		/// Lets a caller supply a different mapping source in place of the shared attribute one;
		/// the parameter shadows the static field, so the argument, not the field, reaches the
		/// base.
		/// </summary>
		public DBAccDataContext(string connection, System.Data.Linq.Mapping.MappingSource mappingSource) : 
				base(connection, mappingSource)
		{
		}
		
		/// <summary>
		/// Same as the constructor above, but over a caller-supplied IDbConnection.
		/// </summary>
		public DBAccDataContext(System.Data.IDbConnection connection, System.Data.Linq.Mapping.MappingSource mappingSource) : 
				base(connection, mappingSource)
		{
		}
		
		/// <summary>
		/// Each read calls GetTable, which returns the context's table for Tran_day; nothing is
		/// queried until a query built on it is enumerated, and rows queued with InsertOnSubmit are
		/// written only when SubmitChanges runs.
		/// </summary>
		public System.Data.Linq.Table<Tran_day> Tran_days
		{
			get
			{
				return this.GetTable<Tran_day>();
			}
		}
		
		/// <summary>
		/// Same pattern for AccountDetail rows, whose columns come from the attributes on that
		/// class.
		/// </summary>
		public System.Data.Linq.Table<AccountDetail> AccountDetails
		{
			get
			{
				return this.GetTable<AccountDetail>();
			}
		}
	}
	
	/// <summary>
	/// TranNumber, VoutcherTypeNo and Vo_no together form the composite primary key, so the context
	/// identifies and caches rows by that triple, and an update or delete targets the one row
	/// matching all three.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.Tran_day")]
	public class Tran_day : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared instance is passed on every PropertyChanging raise, so no arguments object is
		/// allocated per set; handlers cannot learn from it which property is about to change.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// The Storage names in the Column attributes point at these fields, so LINQ to SQL fills
		/// them directly when loading rows, bypassing the setters and their events.
		/// </summary>
		private double _TranNumber;
		
		private string _AccountDetailNO;
		
		private int _VoutcherTypeNo;
		
		private int _Vo_no;
		
		/// <summary>
		/// Nullable fields match columns without NOT NULL, so a database NULL reads back as null
		/// rather than as 0 or false.
		/// </summary>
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
		
		private System.Nullable<int> _CompanyID;
		
		private string _Fname1;
		
		private string _Fname2;
		
		private System.Nullable<bool> _First;
		
		private System.Nullable<bool> _last;
		
		private string _UserName;
		
		/// <summary>
		/// Leaves every field at its default: the three key members at 0 and all nullable and
		/// string members null, so keys must be set before inserting or the row goes in with zeros.
		/// </summary>
		public Tran_day()
		{
		}
		
		/// <summary>
		/// A floating-point key part; the setter and the identity lookup compare it for exact
		/// equality, so values that differ only in the last bits count as different rows.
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
				// The guard skips both events when the value is unchanged, so assigning the same
				// number again neither marks the entity modified nor notifies listeners.
				if ((this._TranNumber != value))
				{
					// Raising PropertyChanging before the field is overwritten lets a tracking
					// context copy the entity's original values; raising it afterwards would
					// record the new value as the original.
					this.SendPropertyChanging();
					this._TranNumber = value;
					this.SendPropertyChanged("TranNumber");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_AccountDetailNO", DbType="NVarChar(MAX)")]
		public string AccountDetailNO
		{
			get
			{
				return this._AccountDetailNO;
			}
			set
			{
				if ((this._AccountDetailNO != value))
				{
					this.SendPropertyChanging();
					this._AccountDetailNO = value;
					this.SendPropertyChanged("AccountDetailNO");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._VoutcherTypeNo = value;
					this.SendPropertyChanged("VoutcherTypeNo");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._Vo_no = value;
					this.SendPropertyChanged("Vo_no");
				}
			}
		}
		
		/// <summary>
		/// The Date column type stores no time of day, so any time part of the DateTime is dropped
		/// when saved and reads back as midnight.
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
				// For nullable members != is the lifted operator: null to null counts as
				// unchanged, while null to a value or a value to null counts as a change and
				// raises both events.
				if ((this._Vo_date != value))
				{
					this.SendPropertyChanging();
					this._Vo_date = value;
					this.SendPropertyChanged("Vo_date");
				}
			}
		}
		
		/// <summary>
		/// Columns with no UpdateCheck setting take part in the optimistic concurrency check, so an
		/// update fails with a ChangeConflictException if another writer changed Debt after the row
		/// was read.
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
					this.SendPropertyChanging();
					this._Debt = value;
					this.SendPropertyChanged("Debt");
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
					this.SendPropertyChanging();
					this._Credit = value;
					this.SendPropertyChanged("Credit");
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
					this.SendPropertyChanging();
					this._C_Debt = value;
					this.SendPropertyChanged("C_Debt");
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
					this.SendPropertyChanging();
					this._C_Credit = value;
					this.SendPropertyChanged("C_Credit");
				}
			}
		}
		
		/// <summary>
		/// UpdateCheck.Never leaves this NText column out of the concurrency check, since SQL
		/// Server cannot compare ntext values with equality; concurrent edits to Subject alone are
		/// not detected.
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
				// String != compares contents ordinally, so a new string instance with the same
				// characters raises no events.
				if ((this._Subject != value))
				{
					this.SendPropertyChanging();
					this._Subject = value;
					this.SendPropertyChanged("Subject");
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
					this.SendPropertyChanging();
					this._CostCenter = value;
					this.SendPropertyChanged("CostCenter");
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
					this.SendPropertyChanging();
					this._TranType = value;
					this.SendPropertyChanged("TranType");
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
					this.SendPropertyChanging();
					this._SalesMan = value;
					this.SendPropertyChanged("SalesMan");
				}
			}
		}
		
		/// <summary>
		/// SmallInt maps to short, so values must fit in -32768 to 32767.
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
					this.SendPropertyChanging();
					this._Fix = value;
					this.SendPropertyChanged("Fix");
				}
			}
		}
		
		/// <summary>
		/// The column holds at most 100 characters; longer text is not cut down by this class
		/// before it is sent to the server.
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
				if ((this._cname != value))
				{
					this.SendPropertyChanging();
					this._cname = value;
					this.SendPropertyChanged("cname");
				}
			}
		}
		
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
					this.SendPropertyChanging();
					this._Month = value;
					this.SendPropertyChanged("Month");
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
					this.SendPropertyChanging();
					this._Year = value;
					this.SendPropertyChanged("Year");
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
					this.SendPropertyChanging();
					this._FixMonth = value;
					this.SendPropertyChanged("FixMonth");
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
					this.SendPropertyChanging();
					this._CConverter = value;
					this.SendPropertyChanged("CConverter");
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
					this.SendPropertyChanging();
					this._CurrancyID = value;
					this.SendPropertyChanged("CurrancyID");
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
					this.SendPropertyChanging();
					this._TranStatusID = value;
					this.SendPropertyChanged("TranStatusID");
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
					this.SendPropertyChanging();
					this._UserTypeID = value;
					this.SendPropertyChanged("UserTypeID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_CompanyID", DbType="Int")]
		public System.Nullable<int> CompanyID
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
		/// Fname1, Fname2 and UserName share the same 200-character column limit.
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
					this.SendPropertyChanging();
					this._Fname1 = value;
					this.SendPropertyChanged("Fname1");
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
					this.SendPropertyChanging();
					this._Fname2 = value;
					this.SendPropertyChanged("Fname2");
				}
			}
		}
		
		/// <summary>
		/// A nullable Bit gives three states: true, false, and null for a NULL column.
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
					this.SendPropertyChanging();
					this._First = value;
					this.SendPropertyChanged("First");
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
					this.SendPropertyChanging();
					this._last = value;
					this.SendPropertyChanged("last");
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
					this.SendPropertyChanging();
					this._UserName = value;
					this.SendPropertyChanged("UserName");
				}
			}
		}
		
		/// <summary>
		/// Raised before a mapped value changes and carries no property name; the context can
		/// subscribe to it to capture original values.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// With no subscribers nothing is raised and the set proceeds; virtual so a subclass can
		/// add behaviour around the notification.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Allocates a new arguments object carrying the property name on each real change, so
		/// listeners can tell which property was updated.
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
#pragma warning restore 1591
