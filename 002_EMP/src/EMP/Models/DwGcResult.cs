/*
 * Holds one row of a query result with five mapped columns. It has LINQ to SQL column attributes
 * but no table attribute, so it suits being filled from a query or stored-procedure result rather
 * than being used as a table for inserts and updates.
 */
using System;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Linq.Expressions;


namespace Emp.Models
{
	public class DwGcResult
	{
		
		private string _PID;
		
		private string _ID;
		
		private string _名称;
		
		private System.Nullable<int> _展开;
		
		private int _zg;
		
		public DwGcResult()
		{
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PID", DbType="VarChar(20)")]
		public string PID
		{
			get
			{
				return this._PID;
			}
			set
			{
				// The setters write only when the value differs and raise no change events, so
				// edits to an instance are not reported to anything watching it.
				if ((this._PID != value))
				{
					this._PID = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", DbType="VarChar(31)")]
		public string ID
		{
			get
			{
				return this._ID;
			}
			set
			{
				if ((this._ID != value))
				{
					this._ID = value;
				}
			}
		}
		
		/// <summary>
		/// Unlike PID and ID, this column is declared NOT NULL, as zg is below. 展开 is the one
		/// nullable integer.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
		public string 名称
		{
			get
			{
				return this._名称;
			}
			set
			{
				if ((this._名称 != value))
				{
					this._名称 = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_展开", DbType="Int")]
		public System.Nullable<int> 展开
		{
			get
			{
				return this._展开;
			}
			set
			{
				if ((this._展开 != value))
				{
					this._展开 = value;
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zg", DbType="Int NOT NULL")]
		public int zg
		{
			get
			{
				return this._zg;
			}
			set
			{
				if ((this._zg != value))
				{
					this._zg = value;
				}
			}
		}
	}
}
