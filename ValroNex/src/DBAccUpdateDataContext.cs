/*
 * Opens LINQ to SQL access to the POSAPI database and hands out queryable tables of Acc_Tran_day
 * and Acc_AccountDetail rows. Each constructor passes either one shared attribute mapping source
 * or a caller-supplied one to DataContext.
 */
namespace ValroNex
{
    using System.Data.Linq;
    using System.Data.Linq.Mapping;
    using System.Linq.Expressions;

	[global::System.Data.Linq.Mapping.DatabaseAttribute(Name="POSAPI")]
	public class DBAccUpdateDataContext : System.Data.Linq.DataContext
	{
		/// <summary>
		/// Static and shared, so the attribute mapping is built once for all instances.
		/// </summary>
		private static System.Data.Linq.Mapping.MappingSource mappingSource = new AttributeMappingSource();

		/// <summary>
		/// Reads the POSAPIConnectionString application setting.
		/// </summary>
		public DBAccUpdateDataContext() :
				base(global::ValroNex.Properties.Settings.Default.POSAPIConnectionString, mappingSource)
		{
		}
		public DBAccUpdateDataContext(string connection) :
				base(connection, mappingSource)
		{
		}
		public DBAccUpdateDataContext(System.Data.IDbConnection connection) :
			base(connection, mappingSource)
		{
		}
		public DBAccUpdateDataContext(string connection, System.Data.Linq.Mapping.MappingSource mappingSource) :
				base(connection, mappingSource)
		{
		}
		public DBAccUpdateDataContext(System.Data.IDbConnection connection, System.Data.Linq.Mapping.MappingSource mappingSource) :
				base(connection, mappingSource)
		{     
		}
		public System.Data.Linq.Table<Acc_Tran_day> Acc_Tran_days
		{
			get
			{
				return this.GetTable<Acc_Tran_day>();
			}
		}
		public System.Data.Linq.Table<Acc_AccountDetail> Acc_AccountDetails
		{
			get
			{
				return this.GetTable<Acc_AccountDetail>();
			}
		}
    }

}
