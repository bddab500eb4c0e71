namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.合同变更")]
	public class 合同变更 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private System.Nullable<int> _合同ID;
		
		private string _合同编号;
		
		private System.Nullable<short> _序号;
		
		private System.DateTime _日期;
		
		private string _编号;
		
		private string _内容;
		
		private System.Nullable<byte> _附件;
		
		private System.Nullable<decimal> _合同金额;
		
		private System.Nullable<decimal> _金额;
		
		private System.Nullable<decimal> _结算金额;
		
		private string _备注;
		
		private string _类别;
		
		private string _科目;
		
		private string _科目ID;
		
		private System.Nullable<int> _ki;
		
		private short _gz;
		
		private string _经办人;
		
		private string _部门;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private string _工程简称;
		
		private System.Nullable<int> _工程ID;
		
		private string _分子简称;
		
		private short _zi;
		
		private System.Nullable<int> _bi;
		
		private string _部位ID;
		
		private string _部位名称;
		
		private string _合同类别;
		
		private System.Nullable<int> _大小;
		
		private System.Nullable<decimal> _税率;
		
		private System.Nullable<decimal> _税额;
		
		private System.Nullable<decimal> _合价;
		
		private System.Nullable<decimal> _变前金额;
		
		private System.Nullable<decimal> _变后金额;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<bool> _显示;
		
		private System.Nullable<bool> _发出;
		
		private string _主题;
		
		private System.Nullable<bool> _生效;
		
		private string _费类;
		
		private System.Nullable<decimal> _费类计划;
		
		private System.Nullable<decimal> _费类合同;
		
		private System.Nullable<decimal> _费类余额;
		
		private string _工程名称;
		
		private string _对方;
		
		private System.Nullable<int> _供方ID;
		
		private System.Nullable<short> _ci;
		
		private System.Nullable<bool> _zzs;
		
		public 合同变更()
		{
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.OnInsert, DbType="Int NOT NULL IDENTITY", IsPrimaryKey=true, IsDbGenerated=true)]
		public int ID
		{
			get
			{
				return this._ID;
			}
			set
			{
				if ((this._ID != value))
				{
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同ID", DbType="Int")]
		public System.Nullable<int> 合同ID
		{
			get
			{
				return this._合同ID;
			}
			set
			{
				if ((this._合同ID != value))
				{
					this.SendPropertyChanging();
					this._合同ID = value;
					this.SendPropertyChanged("合同ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同编号", DbType="VarChar(20)")]
		public string 合同编号
		{
			get
			{
				return this._合同编号;
			}
			set
			{
				if ((this._合同编号 != value))
				{
					this.SendPropertyChanging();
					this._合同编号 = value;
					this.SendPropertyChanged("合同编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt")]
		public System.Nullable<short> 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(20)")]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_内容", DbType="NVarChar(64)")]
		public string 内容
		{
			get
			{
				return this._内容;
			}
			set
			{
				if ((this._内容 != value))
				{
					this.SendPropertyChanging();
					this._内容 = value;
					this.SendPropertyChanged("内容");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_附件", DbType="TinyInt")]
		public System.Nullable<byte> 附件
		{
			get
			{
				return this._附件;
			}
			set
			{
				if ((this._附件 != value))
				{
					this.SendPropertyChanging();
					this._附件 = value;
					this.SendPropertyChanged("附件");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同金额", DbType="Money")]
		public System.Nullable<decimal> 合同金额
		{
			get
			{
				return this._合同金额;
			}
			set
			{
				if ((this._合同金额 != value))
				{
					this.SendPropertyChanging();
					this._合同金额 = value;
					this.SendPropertyChanged("合同金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_金额", DbType="Money")]
		public System.Nullable<decimal> 金额
		{
			get
			{
				return this._金额;
			}
			set
			{
				if ((this._金额 != value))
				{
					this.SendPropertyChanging();
					this._金额 = value;
					this.SendPropertyChanged("金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结算金额", DbType="Money")]
		public System.Nullable<decimal> 结算金额
		{
			get
			{
				return this._结算金额;
			}
			set
			{
				if ((this._结算金额 != value))
				{
					this.SendPropertyChanging();
					this._结算金额 = value;
					this.SendPropertyChanged("结算金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(32)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(4)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_科目", DbType="NVarChar(16)")]
		public string 科目
		{
			get
			{
				return this._科目;
			}
			set
			{
				if ((this._科目 != value))
				{
					this.SendPropertyChanging();
					this._科目 = value;
					this.SendPropertyChanged("科目");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_科目ID", DbType="VarChar(20)")]
		public string 科目ID
		{
			get
			{
				return this._科目ID;
			}
			set
			{
				if ((this._科目ID != value))
				{
					this.SendPropertyChanging();
					this._科目ID = value;
					this.SendPropertyChanged("科目ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ki", DbType="Int")]
		public System.Nullable<int> ki
		{
			get
			{
				return this._ki;
			}
			set
			{
				if ((this._ki != value))
				{
					this.SendPropertyChanging();
					this._ki = value;
					this.SendPropertyChanged("ki");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi", DbType="SmallInt NOT NULL")]
		public short zi
		{
			get
			{
				return this._zi;
			}
			set
			{
				if ((this._zi != value))
				{
					this.SendPropertyChanging();
					this._zi = value;
					this.SendPropertyChanged("zi");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_bi", DbType="Int")]
		public System.Nullable<int> bi
		{
			get
			{
				return this._bi;
			}
			set
			{
				if ((this._bi != value))
				{
					this.SendPropertyChanging();
					this._bi = value;
					this.SendPropertyChanged("bi");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位ID", DbType="VarChar(20)")]
		public string 部位ID
		{
			get
			{
				return this._部位ID;
			}
			set
			{
				if ((this._部位ID != value))
				{
					this.SendPropertyChanging();
					this._部位ID = value;
					this.SendPropertyChanged("部位ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位名称", DbType="NVarChar(20)")]
		public string 部位名称
		{
			get
			{
				return this._部位名称;
			}
			set
			{
				if ((this._部位名称 != value))
				{
					this.SendPropertyChanging();
					this._部位名称 = value;
					this.SendPropertyChanged("部位名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同类别", DbType="NVarChar(10)")]
		public string 合同类别
		{
			get
			{
				return this._合同类别;
			}
			set
			{
				if ((this._合同类别 != value))
				{
					this.SendPropertyChanging();
					this._合同类别 = value;
					this.SendPropertyChanged("合同类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_大小", DbType="Int")]
		public System.Nullable<int> 大小
		{
			get
			{
				return this._大小;
			}
			set
			{
				if ((this._大小 != value))
				{
					this.SendPropertyChanging();
					this._大小 = value;
					this.SendPropertyChanged("大小");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税率", DbType="Money")]
		public System.Nullable<decimal> 税率
		{
			get
			{
				return this._税率;
			}
			set
			{
				if ((this._税率 != value))
				{
					this.SendPropertyChanging();
					this._税率 = value;
					this.SendPropertyChanged("税率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税额", DbType="Money")]
		public System.Nullable<decimal> 税额
		{
			get
			{
				return this._税额;
			}
			set
			{
				if ((this._税额 != value))
				{
					this.SendPropertyChanging();
					this._税额 = value;
					this.SendPropertyChanged("税额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_变前金额", DbType="Money")]
		public System.Nullable<decimal> 变前金额
		{
			get
			{
				return this._变前金额;
			}
			set
			{
				if ((this._变前金额 != value))
				{
					this.SendPropertyChanging();
					this._变前金额 = value;
					this.SendPropertyChanged("变前金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_变后金额", DbType="Money")]
		public System.Nullable<decimal> 变后金额
		{
			get
			{
				return this._变后金额;
			}
			set
			{
				if ((this._变后金额 != value))
				{
					this.SendPropertyChanging();
					this._变后金额 = value;
					this.SendPropertyChanged("变后金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_数量", DbType="Money")]
		public System.Nullable<decimal> 数量
		{
			get
			{
				return this._数量;
			}
			set
			{
				if ((this._数量 != value))
				{
					this.SendPropertyChanging();
					this._数量 = value;
					this.SendPropertyChanged("数量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				if ((this._单价 != value))
				{
					this.SendPropertyChanging();
					this._单价 = value;
					this.SendPropertyChanged("单价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_显示", DbType="Bit")]
		public System.Nullable<bool> 显示
		{
			get
			{
				return this._显示;
			}
			set
			{
				if ((this._显示 != value))
				{
					this.SendPropertyChanging();
					this._显示 = value;
					this.SendPropertyChanged("显示");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发出", DbType="Bit")]
		public System.Nullable<bool> 发出
		{
			get
			{
				return this._发出;
			}
			set
			{
				if ((this._发出 != value))
				{
					this.SendPropertyChanging();
					this._发出 = value;
					this.SendPropertyChanged("发出");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_主题", DbType="NVarChar(50)")]
		public string 主题
		{
			get
			{
				return this._主题;
			}
			set
			{
				if ((this._主题 != value))
				{
					this.SendPropertyChanging();
					this._主题 = value;
					this.SendPropertyChanged("主题");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_生效", DbType="Bit")]
		public System.Nullable<bool> 生效
		{
			get
			{
				return this._生效;
			}
			set
			{
				if ((this._生效 != value))
				{
					this.SendPropertyChanging();
					this._生效 = value;
					this.SendPropertyChanged("生效");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_费类", DbType="NVarChar(10)")]
		public string 费类
		{
			get
			{
				return this._费类;
			}
			set
			{
				if ((this._费类 != value))
				{
					this.SendPropertyChanging();
					this._费类 = value;
					this.SendPropertyChanged("费类");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_费类计划", DbType="Money")]
		public System.Nullable<decimal> 费类计划
		{
			get
			{
				return this._费类计划;
			}
			set
			{
				if ((this._费类计划 != value))
				{
					this.SendPropertyChanging();
					this._费类计划 = value;
					this.SendPropertyChanged("费类计划");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_费类合同", DbType="Money")]
		public System.Nullable<decimal> 费类合同
		{
			get
			{
				return this._费类合同;
			}
			set
			{
				if ((this._费类合同 != value))
				{
					this.SendPropertyChanging();
					this._费类合同 = value;
					this.SendPropertyChanged("费类合同");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_费类余额", DbType="Money")]
		public System.Nullable<decimal> 费类余额
		{
			get
			{
				return this._费类余额;
			}
			set
			{
				if ((this._费类余额 != value))
				{
					this.SendPropertyChanging();
					this._费类余额 = value;
					this.SendPropertyChanged("费类余额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程名称", DbType="NVarChar(64)")]
		public string 工程名称
		{
			get
			{
				return this._工程名称;
			}
			set
			{
				if ((this._工程名称 != value))
				{
					this.SendPropertyChanging();
					this._工程名称 = value;
					this.SendPropertyChanged("工程名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_对方", DbType="NVarChar(30)")]
		public string 对方
		{
			get
			{
				return this._对方;
			}
			set
			{
				if ((this._对方 != value))
				{
					this.SendPropertyChanging();
					this._对方 = value;
					this.SendPropertyChanged("对方");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方ID", DbType="Int")]
		public System.Nullable<int> 供方ID
		{
			get
			{
				return this._供方ID;
			}
			set
			{
				if ((this._供方ID != value))
				{
					this.SendPropertyChanging();
					this._供方ID = value;
					this.SendPropertyChanged("供方ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ci", DbType="SmallInt")]
		public System.Nullable<short> ci
		{
			get
			{
				return this._ci;
			}
			set
			{
				if ((this._ci != value))
				{
					this.SendPropertyChanging();
					this._ci = value;
					this.SendPropertyChanged("ci");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zzs", DbType="Bit")]
		public System.Nullable<bool> zzs
		{
			get
			{
				return this._zzs;
			}
			set
			{
				if ((this._zzs != value))
				{
					this.SendPropertyChanging();
					this._zzs = value;
					this.SendPropertyChanged("zzs");
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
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
