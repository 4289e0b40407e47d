/*
 * Maps one row of the dbo.Suppliers table, keyed by Sup_ID alone, to an object that LINQ to SQL
 * can load, track and save. It declares no associations, so no related row ever locks its setters.
 * Every property setter returns early when the value is unchanged. Otherwise it runs the partial
 * Changing hook, raises PropertyChanging, stores the value, raises PropertyChanged with the
 * property name and runs the Changed hook. The two Send methods at the end are the only places the
 * events are raised, and both skip the call when nothing is subscribed.
 */
namespace ValroNex
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.Suppliers")]
	public partial class Suppliers : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// One shared instance with an empty property name is passed on every PropertyChanging
		/// raise, so a listener cannot tell from it which property is about to change.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// _Sup_ID holds the whole primary key.
		/// </summary>
		private int _Sup_ID;
		
		/// <summary>
		/// The string fields below map to columns marked CanBeNull=false, but that is only mapping
		/// metadata: the setters themselves store null without complaint.
		/// </summary>
		private string _Sup_Name;
		
		private string _Sup_Address;
		
		private string _Sup_Phone1;
		
		private string _Sup_Phone2;
		
		private string _Sup_Fax;
		
		private string _Sup_Email;
		
		private string _Notes;
		
		private string _Contact_Name;
		
		private string _Contact_SSN;
		
		private string _Contact_Mobile;
		
		private string _Contact_Email;
		
		/// <summary>
		/// Non-nullable bool, so a new Suppliers starts with false here and in _ShowUnbiddenValue.
		/// </summary>
		private bool _Sup_UnderTax;
		
		private string _Sup_TaxNumber;
		
		/// <summary>
		/// Plain ints, so _DebtRoof and _DebtCount start at 0 in a fresh instance.
		/// </summary>
		private int _DebtRoof;
		
		private bool _ShowUnbiddenValue;
		
		private int _DebtCount;
		
		private string _Acc;
		
		/// <summary>
		/// Each Changing hook sees the new value while the old one is still stored, and each
		/// Changed hook runs after PropertyChanged; a partial method with no implementation is a
		/// no-op, and its arguments are not evaluated.
		/// </summary>
		partial void OnCreated();
		partial void OnSup_IDChanging(int value);
		partial void OnSup_IDChanged();
		partial void OnSup_NameChanging(string value);
		partial void OnSup_NameChanged();
		partial void OnSup_AddressChanging(string value);
		partial void OnSup_AddressChanged();
		partial void OnSup_Phone1Changing(string value);
		partial void OnSup_Phone1Changed();
		partial void OnSup_Phone2Changing(string value);
		partial void OnSup_Phone2Changed();
		partial void OnSup_FaxChanging(string value);
		partial void OnSup_FaxChanged();
		partial void OnSup_EmailChanging(string value);
		partial void OnSup_EmailChanged();
		partial void OnNotesChanging(string value);
		partial void OnNotesChanged();
		partial void OnContact_NameChanging(string value);
		partial void OnContact_NameChanged();
		partial void OnContact_SSNChanging(string value);
		partial void OnContact_SSNChanged();
		partial void OnContact_MobileChanging(string value);
		partial void OnContact_MobileChanged();
		partial void OnContact_EmailChanging(string value);
		partial void OnContact_EmailChanged();
		partial void OnSup_UnderTaxChanging(bool value);
		partial void OnSup_UnderTaxChanged();
		partial void OnSup_TaxNumberChanging(string value);
		partial void OnSup_TaxNumberChanged();
		partial void OnDebtRoofChanging(int value);
		partial void OnDebtRoofChanged();
		partial void OnShowUnbiddenValueChanging(bool value);
		partial void OnShowUnbiddenValueChanged();
		partial void OnDebtCountChanging(int value);
		partial void OnDebtCountChanged();
		partial void OnAccChanging(string value);
		partial void OnAccChanged();
		
		/// <summary>
		/// Fields stay at their defaults (null strings, 0, false) until set; OnCreated is the only
		/// hook run during construction.
		/// </summary>
		public Suppliers()
		{
			OnCreated();
		}
		
		/// <summary>
		/// Sole primary-key column; unlike foreign-key columns elsewhere, its setter has no guard.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sup_ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int Sup_ID
		{
			get
			{
				return this._Sup_ID;
			}
			set
			{
				// Ints compare by value, so an equal assignment is a no-op with no hooks or
				// events.
				if ((this._Sup_ID != value))
				{
					// The Changing hook and PropertyChanging run before the field is written, so
					// listeners can still read the old value at that point.
					this.OnSup_IDChanging(value);
					this.SendPropertyChanging();
					this._Sup_ID = value;
					this.SendPropertyChanged("Sup_ID");
					this.OnSup_IDChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sup_Name", DbType="NVarChar(100)", CanBeNull=false)]
		public string Sup_Name
		{
			get
			{
				return this._Sup_Name;
			}
			set
			{
				// String != compares contents ordinally, so an equal string from another source is
				// ignored, while null and an empty string count as different. The NVarChar(100)
				// limit is not checked here.
				if ((this._Sup_Name != value))
				{
					this.OnSup_NameChanging(value);
					this.SendPropertyChanging();
					this._Sup_Name = value;
					this.SendPropertyChanged("Sup_Name");
					this.OnSup_NameChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sup_Address", DbType="NVarChar(250)", CanBeNull=false)]
		public string Sup_Address
		{
			get
			{
				return this._Sup_Address;
			}
			set
			{
				if ((this._Sup_Address != value))
				{
					this.OnSup_AddressChanging(value);
					this.SendPropertyChanging();
					this._Sup_Address = value;
					this.SendPropertyChanged("Sup_Address");
					this.OnSup_AddressChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sup_Phone1", DbType="nvarchar(50)", CanBeNull=false)]
		public string Sup_Phone1
		{
			get
			{
				return this._Sup_Phone1;
			}
			set
			{
				// As with every string setter here, length and null are not validated before
				// storing; any value that differs is written and announced.
				if ((this._Sup_Phone1 != value))
				{
					this.OnSup_Phone1Changing(value);
					this.SendPropertyChanging();
					this._Sup_Phone1 = value;
					this.SendPropertyChanged("Sup_Phone1");
					this.OnSup_Phone1Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sup_Phone2", DbType="nvarchar(50)", CanBeNull=false)]
		public string Sup_Phone2
		{
			get
			{
				return this._Sup_Phone2;
			}
			set
			{
				if ((this._Sup_Phone2 != value))
				{
					this.OnSup_Phone2Changing(value);
					this.SendPropertyChanging();
					this._Sup_Phone2 = value;
					this.SendPropertyChanged("Sup_Phone2");
					this.OnSup_Phone2Changed();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sup_Fax", DbType="nvarchar(50)", CanBeNull=false)]
		public string Sup_Fax
		{
			get
			{
				return this._Sup_Fax;
			}
			set
			{
				if ((this._Sup_Fax != value))
				{
					this.OnSup_FaxChanging(value);
					this.SendPropertyChanging();
					this._Sup_Fax = value;
					this.SendPropertyChanged("Sup_Fax");
					this.OnSup_FaxChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sup_Email", DbType="nvarchar(50)", CanBeNull=false)]
		public string Sup_Email
		{
			get
			{
				return this._Sup_Email;
			}
			set
			{
				if ((this._Sup_Email != value))
				{
					this.OnSup_EmailChanging(value);
					this.SendPropertyChanging();
					this._Sup_Email = value;
					this.SendPropertyChanged("Sup_Email");
					this.OnSup_EmailChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Notes", DbType="nvarchar(250)", CanBeNull=false)]
		public string Notes
		{
			get
			{
				return this._Notes;
			}
			set
			{
				// Notes follows the same pattern; the nvarchar(250) width is only mapping
				// metadata.
				if ((this._Notes != value))
				{
					this.OnNotesChanging(value);
					this.SendPropertyChanging();
					this._Notes = value;
					this.SendPropertyChanged("Notes");
					this.OnNotesChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Contact_Name", DbType="nvarchar(100)", CanBeNull=false)]
		public string Contact_Name
		{
			get
			{
				return this._Contact_Name;
			}
			set
			{
				if ((this._Contact_Name != value))
				{
					this.OnContact_NameChanging(value);
					this.SendPropertyChanging();
					this._Contact_Name = value;
					this.SendPropertyChanged("Contact_Name");
					this.OnContact_NameChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Contact_SSN", DbType="nvarchar(50)", CanBeNull=false)]
		public string Contact_SSN
		{
			get
			{
				return this._Contact_SSN;
			}
			set
			{
				// The value is stored as given, with no trimming or format check before the events
				// fire.
				if ((this._Contact_SSN != value))
				{
					this.OnContact_SSNChanging(value);
					this.SendPropertyChanging();
					this._Contact_SSN = value;
					this.SendPropertyChanged("Contact_SSN");
					this.OnContact_SSNChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Contact_Mobile", DbType="nvarchar(50)", CanBeNull=false)]
		public string Contact_Mobile
		{
			get
			{
				return this._Contact_Mobile;
			}
			set
			{
				if ((this._Contact_Mobile != value))
				{
					this.OnContact_MobileChanging(value);
					this.SendPropertyChanging();
					this._Contact_Mobile = value;
					this.SendPropertyChanged("Contact_Mobile");
					this.OnContact_MobileChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Contact_Email", DbType="nvarchar(50)", CanBeNull=false)]
		public string Contact_Email
		{
			get
			{
				return this._Contact_Email;
			}
			set
			{
				if ((this._Contact_Email != value))
				{
					this.OnContact_EmailChanging(value);
					this.SendPropertyChanging();
					this._Contact_Email = value;
					this.SendPropertyChanged("Contact_Email");
					this.OnContact_EmailChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sup_UnderTax", DbType="bit")]
		public bool Sup_UnderTax
		{
			get
			{
				return this._Sup_UnderTax;
			}
			set
			{
				// Setting false to true raises the events once; setting true again does nothing.
				if ((this._Sup_UnderTax != value))
				{
					this.OnSup_UnderTaxChanging(value);
					this.SendPropertyChanging();
					this._Sup_UnderTax = value;
					this.SendPropertyChanged("Sup_UnderTax");
					this.OnSup_UnderTaxChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Sup_TaxNumber", DbType="nvarchar(50)", CanBeNull=false)]
		public string Sup_TaxNumber
		{
			get
			{
				return this._Sup_TaxNumber;
			}
			set
			{
				if ((this._Sup_TaxNumber != value))
				{
					this.OnSup_TaxNumberChanging(value);
					this.SendPropertyChanging();
					this._Sup_TaxNumber = value;
					this.SendPropertyChanged("Sup_TaxNumber");
					this.OnSup_TaxNumberChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_DebtRoof", DbType="int")]
		public int DebtRoof
		{
			get
			{
				return this._DebtRoof;
			}
			set
			{
				// Any int, including a negative one, is accepted; no range is enforced here.
				if ((this._DebtRoof != value))
				{
					this.OnDebtRoofChanging(value);
					this.SendPropertyChanging();
					this._DebtRoof = value;
					this.SendPropertyChanged("DebtRoof");
					this.OnDebtRoofChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ShowUnbiddenValue", DbType="bit")]
		public bool ShowUnbiddenValue
		{
			get
			{
				return this._ShowUnbiddenValue;
			}
			set
			{
				if ((this._ShowUnbiddenValue != value))
				{
					this.OnShowUnbiddenValueChanging(value);
					this.SendPropertyChanging();
					this._ShowUnbiddenValue = value;
					this.SendPropertyChanged("ShowUnbiddenValue");
					this.OnShowUnbiddenValueChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_DebtCount", DbType="int")]
		public int DebtCount
		{
			get
			{
				return this._DebtCount;
			}
			set
			{
				// Same pattern as DebtRoof: only an actual change raises hooks and events.
				if ((this._DebtCount != value))
				{
					this.OnDebtCountChanging(value);
					this.SendPropertyChanging();
					this._DebtCount = value;
					this.SendPropertyChanged("DebtCount");
					this.OnDebtCountChanged();
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_Acc", DbType="nvarchar(50)", CanBeNull=false)]
		public string Acc
		{
			get
			{
				return this._Acc;
			}
			set
			{
				// Last column setter; it follows the same compare, hook, notify and store order as
				// the rest.
				if ((this._Acc != value))
				{
					this.OnAccChanging(value);
					this.SendPropertyChanging();
					this._Acc = value;
					this.SendPropertyChanged("Acc");
					this.OnAccChanged();
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Raised before every field write; when there are no subscribers, the null check skips the
		/// call.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Allocates fresh event args on each call, carrying the property name, unlike the shared
		/// args used for PropertyChanging.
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
