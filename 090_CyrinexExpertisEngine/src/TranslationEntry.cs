/*
 * Serializable value type holding three public strings: domain, design text and translation.
 */
using System;
namespace Cyrinex.Expertis.Engine
{
	[Serializable]
	public struct TranslationEntry
	{
		public string Domain;
		public string DesignText;
		public string Translation;
	}
}
