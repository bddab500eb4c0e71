namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.计划资金")]
	public class 计划资金 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private int _ID;
		
		private int _单ID;
		
		private System.Nullable<int> _zi;
		
		private int _序号;
		
		private System.Nullable<int> _工程ID;
		
		private System.Nullable<int> _供方ID;
		
		private System.Nullable<int> _资源ID;
		
		private System.Nullable<decimal> _上月结算;
		
		private System.Nullable<decimal> _结批合价;
		
		private System.Nullable<decimal> _累计结算;
		
		private System.Nullable<decimal> _累计付款;
		
		private System.Nullable<decimal> _累计欠款;
		
		private System.Nullable<decimal> _付款率;
		
		private System.Nullable<decimal> _计划付款;
		
		private string _主题;
		
		private string _工程简称;
		
		private string _单位简称;
		
		private System.Nullable<decimal> _审批付款;
		
		private System.Nullable<int> _合同ID;
		
		private string _合同编号;
		
		private string _工程编号;
		
		private string _分子ID;
		
		private System.Nullable<decimal> _年累结算;
		
		private System.Nullable<decimal> _年累付款;
		
		private System.Nullable<decimal> _合同约付率;
		
		private System.Nullable<decimal> _合同应付;
		
		private System.Nullable<decimal> _合同欠款;
		
		private System.Nullable<decimal> _计划付款率;
		
		private System.Nullable<decimal> _计划欠款;
		
		private string _付审单号;
		
		private System.Nullable<int> _付审ID;
		
		private string _供方名称;
		
		private string _成本项;
		
		private string _成本ID;
		
		private System.Nullable<short> _ci;
		
		private System.Nullable<decimal> _实际付款;
		
		private System.Nullable<decimal> _差额;
		
		private System.Nullable<int> _bi;
		
		private string _部位ID;
		
		private string _部位名称;
		
		private System.Nullable<int> _汇审ID;
		
		private System.Nullable<short> _汇序;
		
		private System.Nullable<decimal> _中审1;
		
		private System.Nullable<decimal> _中审2;
		
		private System.Nullable<decimal> _中审3;
		
		private string _付款类别;
		
		private System.Nullable<decimal> _计价欠款;
		
		private System.Nullable<decimal> _扣质保金;
		
		private System.Nullable<decimal> _累计扣款;
		
		private System.Nullable<decimal> _账上欠款;
		
		private string _备注;
		
		private string _项目;
		
		private System.Nullable<bool> _多子;
		
		private System.Nullable<int> _PID;
		
		private System.Nullable<decimal> _实付1;
		
		private System.Nullable<decimal> _实付2;
		
		private string _工程名称;
		
		private string _部项全称;
		
		private string _合同类别;
		
		private System.Nullable<decimal> _合同金额;
		
		private System.Nullable<decimal> _预付款;
		
		private System.Nullable<decimal> _进度付款;

		public 计划资金()
		{
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.Always, DbType="Int NOT NULL IDENTITY", IsDbGenerated=true)]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 单ID
		{
			get
			{
				return this._单ID;
			}
			set
			{
				if ((this._单ID != value))
				{
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi", DbType="Int")]
		public System.Nullable<int> zi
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 序号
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资源ID", DbType="Int")]
		public System.Nullable<int> 资源ID
		{
			get
			{
				return this._资源ID;
			}
			set
			{
				if ((this._资源ID != value))
				{
					this.SendPropertyChanging();
					this._资源ID = value;
					this.SendPropertyChanged("资源ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_上月结算", DbType="Money")]
		public System.Nullable<decimal> 上月结算
		{
			get
			{
				return this._上月结算;
			}
			set
			{
				if ((this._上月结算 != value))
				{
					this.SendPropertyChanging();
					this._上月结算 = value;
					this.SendPropertyChanged("上月结算");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结批合价", DbType="Money")]
		public System.Nullable<decimal> 结批合价
		{
			get
			{
				return this._结批合价;
			}
			set
			{
				if ((this._结批合价 != value))
				{
					this.SendPropertyChanging();
					this._结批合价 = value;
					this.SendPropertyChanged("结批合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_累计结算", DbType="Money")]
		public System.Nullable<decimal> 累计结算
		{
			get
			{
				return this._累计结算;
			}
			set
			{
				if ((this._累计结算 != value))
				{
					this.SendPropertyChanging();
					this._累计结算 = value;
					this.SendPropertyChanged("累计结算");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_累计付款", DbType="Money")]
		public System.Nullable<decimal> 累计付款
		{
			get
			{
				return this._累计付款;
			}
			set
			{
				if ((this._累计付款 != value))
				{
					this.SendPropertyChanging();
					this._累计付款 = value;
					this.SendPropertyChanged("累计付款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_累计欠款", DbType="Money")]
		public System.Nullable<decimal> 累计欠款
		{
			get
			{
				return this._累计欠款;
			}
			set
			{
				if ((this._累计欠款 != value))
				{
					this.SendPropertyChanging();
					this._累计欠款 = value;
					this.SendPropertyChanged("累计欠款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_付款率", DbType="Decimal(3,2)")]
		public System.Nullable<decimal> 付款率
		{
			get
			{
				return this._付款率;
			}
			set
			{
				if ((this._付款率 != value))
				{
					this.SendPropertyChanging();
					this._付款率 = value;
					this.SendPropertyChanged("付款率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划付款", DbType="Money")]
		public System.Nullable<decimal> 计划付款
		{
			get
			{
				return this._计划付款;
			}
			set
			{
				if ((this._计划付款 != value))
				{
					this.SendPropertyChanging();
					this._计划付款 = value;
					this.SendPropertyChanged("计划付款");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单位简称", DbType="NVarChar(10)")]
		public string 单位简称
		{
			get
			{
				return this._单位简称;
			}
			set
			{
				if ((this._单位简称 != value))
				{
					this.SendPropertyChanging();
					this._单位简称 = value;
					this.SendPropertyChanged("单位简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_审批付款", DbType="Money")]
		public System.Nullable<decimal> 审批付款
		{
			get
			{
				return this._审批付款;
			}
			set
			{
				if ((this._审批付款 != value))
				{
					this.SendPropertyChanging();
					this._审批付款 = value;
					this.SendPropertyChanged("审批付款");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程编号", DbType="VarChar(10)")]
		public string 工程编号
		{
			get
			{
				return this._工程编号;
			}
			set
			{
				if ((this._工程编号 != value))
				{
					this.SendPropertyChanging();
					this._工程编号 = value;
					this.SendPropertyChanged("工程编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_年累结算", DbType="Money")]
		public System.Nullable<decimal> 年累结算
		{
			get
			{
				return this._年累结算;
			}
			set
			{
				if ((this._年累结算 != value))
				{
					this.SendPropertyChanging();
					this._年累结算 = value;
					this.SendPropertyChanged("年累结算");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_年累付款", DbType="Money")]
		public System.Nullable<decimal> 年累付款
		{
			get
			{
				return this._年累付款;
			}
			set
			{
				if ((this._年累付款 != value))
				{
					this.SendPropertyChanging();
					this._年累付款 = value;
					this.SendPropertyChanged("年累付款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同约付率", DbType="Money")]
		public System.Nullable<decimal> 合同约付率
		{
			get
			{
				return this._合同约付率;
			}
			set
			{
				if ((this._合同约付率 != value))
				{
					this.SendPropertyChanging();
					this._合同约付率 = value;
					this.SendPropertyChanged("合同约付率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同应付", DbType="Money")]
		public System.Nullable<decimal> 合同应付
		{
			get
			{
				return this._合同应付;
			}
			set
			{
				if ((this._合同应付 != value))
				{
					this.SendPropertyChanging();
					this._合同应付 = value;
					this.SendPropertyChanged("合同应付");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同欠款", DbType="Money")]
		public System.Nullable<decimal> 合同欠款
		{
			get
			{
				return this._合同欠款;
			}
			set
			{
				if ((this._合同欠款 != value))
				{
					this.SendPropertyChanging();
					this._合同欠款 = value;
					this.SendPropertyChanged("合同欠款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划付款率", DbType="Money")]
		public System.Nullable<decimal> 计划付款率
		{
			get
			{
				return this._计划付款率;
			}
			set
			{
				if ((this._计划付款率 != value))
				{
					this.SendPropertyChanging();
					this._计划付款率 = value;
					this.SendPropertyChanged("计划付款率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划欠款", DbType="Money")]
		public System.Nullable<decimal> 计划欠款
		{
			get
			{
				return this._计划欠款;
			}
			set
			{
				if ((this._计划欠款 != value))
				{
					this.SendPropertyChanging();
					this._计划欠款 = value;
					this.SendPropertyChanged("计划欠款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_付审单号", DbType="VarChar(10)")]
		public string 付审单号
		{
			get
			{
				return this._付审单号;
			}
			set
			{
				if ((this._付审单号 != value))
				{
					this.SendPropertyChanging();
					this._付审单号 = value;
					this.SendPropertyChanged("付审单号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_付审ID", DbType="Int")]
		public System.Nullable<int> 付审ID
		{
			get
			{
				return this._付审ID;
			}
			set
			{
				if ((this._付审ID != value))
				{
					this.SendPropertyChanging();
					this._付审ID = value;
					this.SendPropertyChanged("付审ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方名称", DbType="NVarChar(24)")]
		public string 供方名称
		{
			get
			{
				return this._供方名称;
			}
			set
			{
				if ((this._供方名称 != value))
				{
					this.SendPropertyChanging();
					this._供方名称 = value;
					this.SendPropertyChanged("供方名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_成本项", DbType="NVarChar(20)")]
		public string 成本项
		{
			get
			{
				return this._成本项;
			}
			set
			{
				if ((this._成本项 != value))
				{
					this.SendPropertyChanging();
					this._成本项 = value;
					this.SendPropertyChanged("成本项");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_成本ID", DbType="VarChar(10)")]
		public string 成本ID
		{
			get
			{
				return this._成本ID;
			}
			set
			{
				if ((this._成本ID != value))
				{
					this.SendPropertyChanging();
					this._成本ID = value;
					this.SendPropertyChanged("成本ID");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际付款", DbType="Money")]
		public System.Nullable<decimal> 实际付款
		{
			get
			{
				return this._实际付款;
			}
			set
			{
				if ((this._实际付款 != value))
				{
					this.SendPropertyChanging();
					this._实际付款 = value;
					this.SendPropertyChanged("实际付款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_差额", DbType="Money")]
		public System.Nullable<decimal> 差额
		{
			get
			{
				return this._差额;
			}
			set
			{
				if ((this._差额 != value))
				{
					this.SendPropertyChanging();
					this._差额 = value;
					this.SendPropertyChanged("差额");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_汇审ID", DbType="Int")]
		public System.Nullable<int> 汇审ID
		{
			get
			{
				return this._汇审ID;
			}
			set
			{
				if ((this._汇审ID != value))
				{
					this.SendPropertyChanging();
					this._汇审ID = value;
					this.SendPropertyChanged("汇审ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_汇序", DbType="SmallInt")]
		public System.Nullable<short> 汇序
		{
			get
			{
				return this._汇序;
			}
			set
			{
				if ((this._汇序 != value))
				{
					this.SendPropertyChanging();
					this._汇序 = value;
					this.SendPropertyChanged("汇序");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_中审1", DbType="Money")]
		public System.Nullable<decimal> 中审1
		{
			get
			{
				return this._中审1;
			}
			set
			{
				if ((this._中审1 != value))
				{
					this.SendPropertyChanging();
					this._中审1 = value;
					this.SendPropertyChanged("中审1");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_中审2", DbType="Money")]
		public System.Nullable<decimal> 中审2
		{
			get
			{
				return this._中审2;
			}
			set
			{
				if ((this._中审2 != value))
				{
					this.SendPropertyChanging();
					this._中审2 = value;
					this.SendPropertyChanged("中审2");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_中审3", DbType="Money")]
		public System.Nullable<decimal> 中审3
		{
			get
			{
				return this._中审3;
			}
			set
			{
				if ((this._中审3 != value))
				{
					this.SendPropertyChanging();
					this._中审3 = value;
					this.SendPropertyChanged("中审3");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_付款类别", DbType="NVarChar(10)")]
		public string 付款类别
		{
			get
			{
				return this._付款类别;
			}
			set
			{
				if ((this._付款类别 != value))
				{
					this.SendPropertyChanging();
					this._付款类别 = value;
					this.SendPropertyChanged("付款类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计价欠款", DbType="Money")]
		public System.Nullable<decimal> 计价欠款
		{
			get
			{
				return this._计价欠款;
			}
			set
			{
				if ((this._计价欠款 != value))
				{
					this.SendPropertyChanging();
					this._计价欠款 = value;
					this.SendPropertyChanged("计价欠款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_扣质保金", DbType="Money")]
		public System.Nullable<decimal> 扣质保金
		{
			get
			{
				return this._扣质保金;
			}
			set
			{
				if ((this._扣质保金 != value))
				{
					this.SendPropertyChanging();
					this._扣质保金 = value;
					this.SendPropertyChanged("扣质保金");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_累计扣款", DbType="Money")]
		public System.Nullable<decimal> 累计扣款
		{
			get
			{
				return this._累计扣款;
			}
			set
			{
				if ((this._累计扣款 != value))
				{
					this.SendPropertyChanging();
					this._累计扣款 = value;
					this.SendPropertyChanged("累计扣款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_账上欠款", DbType="Money")]
		public System.Nullable<decimal> 账上欠款
		{
			get
			{
				return this._账上欠款;
			}
			set
			{
				if ((this._账上欠款 != value))
				{
					this.SendPropertyChanging();
					this._账上欠款 = value;
					this.SendPropertyChanged("账上欠款");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_项目", DbType="NVarChar(24)")]
		public string 项目
		{
			get
			{
				return this._项目;
			}
			set
			{
				if ((this._项目 != value))
				{
					this.SendPropertyChanging();
					this._项目 = value;
					this.SendPropertyChanged("项目");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_多子", DbType="Bit")]
		public System.Nullable<bool> 多子
		{
			get
			{
				return this._多子;
			}
			set
			{
				if ((this._多子 != value))
				{
					this.SendPropertyChanging();
					this._多子 = value;
					this.SendPropertyChanged("多子");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_PID", DbType="Int")]
		public System.Nullable<int> PID
		{
			get
			{
				return this._PID;
			}
			set
			{
				if ((this._PID != value))
				{
					this.SendPropertyChanging();
					this._PID = value;
					this.SendPropertyChanged("PID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实付1", DbType="Money")]
		public System.Nullable<decimal> 实付1
		{
			get
			{
				return this._实付1;
			}
			set
			{
				if ((this._实付1 != value))
				{
					this.SendPropertyChanging();
					this._实付1 = value;
					this.SendPropertyChanged("实付1");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实付2", DbType="Money")]
		public System.Nullable<decimal> 实付2
		{
			get
			{
				return this._实付2;
			}
			set
			{
				if ((this._实付2 != value))
				{
					this.SendPropertyChanging();
					this._实付2 = value;
					this.SendPropertyChanged("实付2");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部项全称", DbType="NVarChar(200)")]
		public string 部项全称
		{
			get
			{
				return this._部项全称;
			}
			set
			{
				if ((this._部项全称 != value))
				{
					this.SendPropertyChanging();
					this._部项全称 = value;
					this.SendPropertyChanged("部项全称");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_预付款", DbType="Money")]
		public System.Nullable<decimal> 预付款
		{
			get
			{
				return this._预付款;
			}
			set
			{
				if ((this._预付款 != value))
				{
					this.SendPropertyChanging();
					this._预付款 = value;
					this.SendPropertyChanged("预付款");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_进度付款", DbType="Money")]
		public System.Nullable<decimal> 进度付款
		{
			get
			{
				return this._进度付款;
			}
			set
			{
				if ((this._进度付款 != value))
				{
					this.SendPropertyChanging();
					this._进度付款 = value;
					this.SendPropertyChanged("进度付款");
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
