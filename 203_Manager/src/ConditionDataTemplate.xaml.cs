/*
 * Code-behind for a resource dictionary: when a combo box's selected value is converted back, the
 * application manager is told the alert designer changed.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Forms;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using Manager.UIModels;
using Manager.util;

namespace Manager
{
    public partial class ConditionDataTemplate : ResourceDictionary
    {
        private void ComboBoxSelectedValue_ConvertedBack(object sender, EventArgs e)
        {
            AppManager.NotifyAlertDesignerChanged();
        }
    }
}
